' Imports ZNET.Config: Walks the user through reconfiguring one TWS module: choose baud rates,
' detect the module at its current address, then write a new address and baud rate to it and
' register it in the project. wizard_BeforeMoveNext sends each Next click to the handler for the
' current page, and a handler keeps the wizard on its page by setting e.Cancel. In Ethernet mode
' the first page backs up and rewrites protocols.xml and Tags.xml and downloads an empty
' configuration. wizardFine restores those backups when the wizard is cancelled. The detected
' module's type, version and instance are kept in fields, so the configuration page depends on the
' detection page having run first.
Imports ZNET.Config
Imports System.IO
Imports ZNET.Moduli
Imports Landador.Utils
Imports Landador.Extensions

Namespace Finestre
Public Class frmWizardModTWS5

    Dim mTipo As TipoModulo = TipoModulo.NONE
    Dim mVersione As Integer = 0
    ''' <summary>
    ''' Module being configured: created on the detection page, replaced by the existing project
    ''' module when the user accepts a same-type duplicate, and reset to Nothing when the write
    ''' fails.
    ''' </summary>
    Dim mModulo As ZNET.Moduli.Modulo
    ''' <summary>
    ''' Outcome of the last asynchronous operation. It is reset before each step and set from
    ''' OperazioniAsincrone.ErrorOrCancel or from a caught exception.
    ''' </summary>
    Dim mErrore As Boolean
    Private mTWS As ZNET.TWS
    Private mLog As Landador.McLog.Log

    'Form chiamata per configurazione moduli sintesi, ain digitali flow, ain digitali pressione
    'Form per operazioni di sostituzione/inizializzazione
    Sub New(ByVal tws As ZNET.TWS, ByVal log As Landador.McLog.Log)
        InitializeComponent()
        mTWS = tws
        mLog = log
    End Sub

#Region " Eventi form "

    Private Sub frmLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = Res.CommonRes.IconZNET

        ' Both combos are filled from the same table, so equal SelectedIndex values mean equal
        ' baud rates; wizardFine relies on this.
        ControlUtils.LoadComboBox(cmbBaudRateAttuale, Tabelle.Baudrate)
        ControlUtils.LoadComboBox(cmbBaudRateFinale, Tabelle.Baudrate)

        lblBaudrate.Text = TestiNs.TestiLoc.frmWizardModuli.Baudrate.FormatWith("TWS")
        lblInserimentoModuli.Text = TestiNs.TestiLoc.frmWizardModuli.InserimentoModuli
        If mTWS.TipoProgetto = TipiProgetto.ZNET Then
            lblFine.Text = ZNET.TestiNs.TestiLoc.frmWizardModuli.Fine.FormatWith("TWS")
        Else
            lblFine.Text = ZNET.TestiNs.TestiLoc.frmWizardModuli.FineSeriale
        End If
        ' Both combos start at the baud rate of serial port 1, matched by its string form against
        ' the table items.
        cmbBaudRateFinale.SelectedItem = mTWS.Serials(1).BaudRate.ToString
        cmbBaudRateAttuale.SelectedItem = mTWS.Serials(1).BaudRate.ToString
        wizard.GotoPage(pgImpostazioniBaudRate)
    End Sub

    Private Sub wizard_ClickHelp(ByVal sender As Object, ByVal e As System.EventArgs) Handles wizard.ClickHelp
        ' The help topic key is the form's Tag, so Tag must be set before help is requested.
        HTMLHelp.VisualizzaTopic(Tag.ToString, Nothing)
    End Sub

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.F1 Then
            HTMLHelp.VisualizzaTopic(Tag.ToString, Nothing)
        End If
    End Sub

#End Region

#Region " Metodi pg Wizard "

    ''' <summary>
    ''' Exceptions are logged and turned into mErrore = True, so callers only need to check the
    ''' flag.
    ''' </summary>
    Private Sub scaricaEmptyConf()
        Try
            OperazioniAsincrone.BeginEmptyConfToTWS()
            mErrore = OperazioniAsincrone.ErrorOrCancel
        Catch ex As Exception
            mLog.WriteError(ex.Message)
            mErrore = True
        End Try
    End Sub

    ''' <summary>
    ''' With cancel = True any outcome counts as an error. Only the Cancel button calls this, and it
    ''' passes False, so mErrore then reflects only the empty-configuration download.
    ''' </summary>
    Private Sub wizardFine(cancel As Boolean)
        ' On the first page there is nothing to restore unless the Ethernet files have already
        ' been backed up and rewritten.
        If wizard.CurrentPage Is pgImpostazioniBaudRate AndAlso Not (mTWS.Opzioni.ZprogIsEthernet AndAlso File.Exists(System.IO.Path.ChangeExtension(mTWS.ParametriTws5.JMobileFolder + "protocols.xml", "bak"))) Then Exit Sub
        mErrore = False
        If mTWS.Opzioni.ZprogIsEthernet Then
            Dim filename, bakFilename As String
            filename = mTWS.ParametriTws5.JMobileFolder + "protocols.xml"
            bakFilename = System.IO.Path.ChangeExtension(filename, "bak")
            If System.IO.File.Exists(bakFilename) Then
                ' Each .bak is copied back over the original and then deleted, so the next wizard
                ' run takes a fresh backup instead of keeping a stale one.
                System.IO.File.Copy(bakFilename, filename, True)
                System.IO.File.Delete(bakFilename)
            End If
            filename = mTWS.ParametriTws5.JMobileFolder + "Tags.xml" 'ripristino tags vuoti
            bakFilename = System.IO.Path.ChangeExtension(filename, "bak")
            If System.IO.File.Exists(bakFilename) Then
                System.IO.File.Copy(bakFilename, filename, True)
                System.IO.File.Delete(bakFilename)
            End If
            ' The empty configuration is downloaded again after the original files are restored.
            scaricaEmptyConf()
            mErrore = mErrore OrElse cancel
            If mErrore Then
                mLog.WriteError(ZNET.TestiNs.TestiLoc.frmWizardModuli.ErrRiconfigurazione.FormatWith("TWS"))
            End If
        Else
            ' In non-Ethernet mode the final baud rate is applied to ParametriPsSlave only if the
            ' user picked a different one.
            If cmbBaudRateAttuale.SelectedIndex <> cmbBaudRateFinale.SelectedIndex Then
                ParametriPsSlave.BaudRate = CInt(cmbBaudRateFinale.SelectedItem)
            End If
        End If
    End Sub

    'Modifica baudrate
    Private Sub pgImpostazioniBaudRate_BeforeMoveNext(ByVal e As System.ComponentModel.CancelEventArgs)
        mErrore = False
        If mTWS.Opzioni.ZprogIsEthernet Then 'modificato file protocolo, tags vuoti e download (imposta baudrate finale)
            ' The current baud rate, not the final one, is written into protocols.xml so the panel
            ' can talk to the module at the speed it uses now.
            Dim baudrate As String = cmbBaudRateAttuale.Text
            Dim filename As String = mTWS.ParametriTws5.JMobileFolder + "protocols.xml"
            If Not System.IO.File.Exists(filename) Then
                modMain.MainLog.WriteError("Before start the wizard, compile the project!")
                Me.Close()
                Exit Sub
            End If
            Dim tmp As String
            ' The backup is taken once, before the first rewrite. wizardFine copies it back and
            ' deletes it when the wizard closes.
            If Not File.Exists(System.IO.Path.ChangeExtension(filename, "bak")) Then File.Copy(filename, System.IO.Path.ChangeExtension(filename, "bak"), True)
            tmp = Landador.Utils.FileUtils.ReadFromFile(filename)
            Dim index As Integer = 0, endIndex As Integer

            ' Replaces the value of every baudrate= attribute. With tmp = "a baudrate=19200
            ' parity" and baudrate "9600", index is 2 and index + 9 is where the value starts.
            ' endIndex is the following space, which gives "a baudrate=9600 parity". The search
            ' starts at index + 1, so it moves past the attribute it has just rewritten.
            Do
                index = tmp.IndexOf("baudrate=", index + 1)
                If index > 0 Then
                    endIndex = tmp.IndexOf(" ", index)
                    tmp = tmp.Substring(0, index + 9) + baudrate + tmp.Substring(endIndex)
                Else
                    Exit Do
                End If
            Loop While True
            Landador.Utils.FileUtils.WriteToFile(tmp, filename, True)


            ' Tags.xml becomes an empty tag list, so the download carries no variables.
            tmp = "<?xml version=""1.0"" encoding=""UTF-8""?>" + vbCrLf
            tmp += "<tags>" + vbCrLf
            tmp += "</tags>" + vbCrLf
            filename = mTWS.ParametriTws5.JMobileFolder + "Tags.xml" 'tags vuoti
            If Not File.Exists(System.IO.Path.ChangeExtension(filename, "bak")) Then File.Copy(filename, System.IO.Path.ChangeExtension(filename, "bak"), True)
            Landador.Utils.FileUtils.WriteToFile(tmp, filename, True)
            ' A failed download cancels the move, so the user stays on the baud-rate page.
            scaricaEmptyConf()
            e.Cancel = mErrore
            If e.Cancel Then Exit Sub
        Else
            ' Without Ethernet no files change; the slave port simply takes the current baud rate.
            ParametriPsSlave.BaudRate = CInt(cmbBaudRateAttuale.SelectedItem)
        End If
    End Sub

    'trova modulo
    Private Sub pgAttesaInserimento_BeforeMoveNext(ByVal e As System.ComponentModel.CancelEventArgs)
        ' Results are read from OperazioniAsincrone right after the call returns.
        OperazioniAsincrone.BeginTrovaModulo(txtIndirizzoAttuale.Value)
        mVersione = OperazioniAsincrone.VersioneResult
        mTipo = OperazioniAsincrone.TrovaModuloResult
        If mTipo = TipoModulo.NONE Then
            'non c'e' niente
            If OperazioniAsincrone.ErrorOrCancel = False Then
                lblNoModulo.Visible = True
            End If
            e.Cancel = True
        Else
            lblNoModulo.Visible = False
            Try
                ' The module is added and then removed at once. This yields an instance typed by
                ' the detected type and version, whose assigned address is offered as the proposed
                ' new address.
                mModulo = mTWS.AggiungiModulo(mTipo, 0, mVersione, "")
                mTWS.EliminaModulo(mModulo)

                txtIndirizzo.SetValue(mModulo.Indirizzo)
                lblTipoModulo.Text = ImpostazioniModuli.GetImpostazioniModulo(mTipo, mVersione).NomeTipo
                ' The instance keeps the module's current physical address so the later write
                ' reaches it there.
                mModulo.Indirizzo = txtIndirizzoAttuale.Value
            Catch ex As Exception
                e.Cancel = True
                mLog.WriteError(ex.Message)
                Exit Sub
            End Try
        End If
    End Sub

    'Configura modulo, deve gestire anche inserimento duplicato
    Private Sub pgConfigurazioneIndirizzo_BeforeMoveNext(ByVal e As System.ComponentModel.CancelEventArgs)
        Dim moduloEsistente As Moduli.Modulo
        ' An existing module at the target address is either reused (same type, only the address
        ' is updated) or deleted after the user confirms (different type).
        moduloEsistente = mTWS.AddressToModulo(txtIndirizzo.Value)
        Dim modEsistenteConfigurato As Boolean = False
        If moduloEsistente IsNot Nothing Then
            If moduloEsistente.Tipo = mModulo.Tipo Then
                If MessageBox.Show(TestiNs.TestiLoc.frmWizardModuli.WarningModuloUguale.FormatWith(moduloEsistente.NomeTipo, moduloEsistente.Indirizzo), Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    'configurazione moduli uguali (solo aggiornamento indirizzo interno)
                    mModulo = moduloEsistente
                    modEsistenteConfigurato = True
                    mModulo.Indirizzo = txtIndirizzoAttuale.Value
                Else
                    e.Cancel = True
                    Exit Sub
                End If
            Else
                'configurazione moduli diversi
                If MessageBox.Show(TestiNs.TestiLoc.frmWizardModuli.WarningModuloDiverso.FormatWith(moduloEsistente.NomeTipo, moduloEsistente.Indirizzo), Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    mTWS.EliminaModulo(moduloEsistente)
                    FormMain.EliminaModulo()
                    FormMain.AggiornaModuli()
                Else
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        mErrore = False

        ' The final baud rate is stored as the module's baud-rate ID; IndirizzoReg holds the new
        ' address to be written.
        mModulo.BaudRate = BaudrateToID(mModulo, CInt(cmbBaudRateFinale.SelectedItem))
        mModulo.IndirizzoReg = txtIndirizzo.Value

        OperazioniAsincrone.BeginWriteConfigModulo(mModulo, mModulo)
        mErrore = OperazioniAsincrone.ErrorOrCancel
        e.Cancel = mErrore
        If mErrore Then
            ' On failure the wizard returns to detection. A reused module gets its original
            ' address back, which is the target address it was found at. mModulo is cleared, so
            ' the module must be detected again.
            wizard.GotoPage(pgAttesaInserimento)
            If modEsistenteConfigurato Then mModulo.Indirizzo = txtIndirizzo.Value
            mModulo = Nothing
            MsgBox(TestiNs.TestiLoc.frmWizardModuli.ErrConfigurazione)
        Else
            ' After a successful write the module is addressed at its new address. Only a newly
            ' detected module is added to the project and the main form.
            mModulo.Indirizzo = mModulo.IndirizzoReg
            If Not modEsistenteConfigurato Then
                mTWS.Moduli.Add(mModulo)
                FormMain.AggiungiModulo(mModulo)
                lblModuloConfigurato.Text = TestiNs.TestiLoc.frmWizardModuli.InseritoOK.FormatWith(lblTipoModulo.Text)
            Else
                lblModuloConfigurato.Text = TestiNs.TestiLoc.frmWizardModuli.ConfiguratoOK.FormatWith(lblTipoModulo.Text)
            End If
            mModulo.AddVariableNames(True)
            FormMain.AggiornaModuli()
        End If
        ' The note is shown only when the current baud rate is 9600.
        lblNota.Visible = CInt(cmbBaudRateAttuale.SelectedItem) = 9600
    End Sub

    ''' <summary>
    ''' The files are restored before the form closes so the project on disk matches its state
    ''' before the wizard started.
    ''' </summary>
    Private Sub wizard_ClickCancel(sender As Object, e As EventArgs) Handles wizard.ClickCancel
        wizardFine(False)
        Me.Close()
    End Sub

    Private Sub wizard_ClickNext(sender As Object, e As Landador.Controlli.WizardPageEventArgs) Handles wizard.ClickNext

    End Sub

    ''' <summary>
    ''' Pages without a handler here move forward without checks.
    ''' </summary>
    Private Sub wizard_BeforeMoveNext(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles wizard.BeforeMoveNext
        If wizard.CurrentPage Is pgImpostazioniBaudRate Then
            pgImpostazioniBaudRate_BeforeMoveNext(e)
        ElseIf wizard.CurrentPage Is pgConfigurazioneIndirizzo Then
            pgConfigurazioneIndirizzo_BeforeMoveNext(e)
        ElseIf wizard.CurrentPage Is pgAttesaInserimento Then
            pgAttesaInserimento_BeforeMoveNext(e)
        End If
    End Sub

#End Region

End Class
End Namespace

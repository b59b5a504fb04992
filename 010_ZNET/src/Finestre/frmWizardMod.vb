' Drives a three-page wizard that sets the TWS serial baud rate, finds a module waiting on the bus
' at a given address, and writes it a new address and baud rate. On load, both baud combos show
' the rate of Serials(1) and the wizard opens on the baud page. Each Next goes through
' wizard_BeforeMoveNext to the handler of the page being left, which cancels the move when a step
' fails. The handlers share mModulo, mTipo, mVersione and mErrore, so the detection page must run
' before the address page.
Imports Landador.Utils
Imports System.ComponentModel
Imports Landador.Controlli
Imports ZNET.TestiNs
Imports Landador.Extensions
Imports ZNET.Moduli
Imports ZNET.Config

Namespace Finestre
Public Class frmWizardMod
    ''' <summary>
    ''' -1 marks that no module answered at the entered address.
    ''' </summary>
    Private mTipo As TipoModulo = -1
    Private mVersione As Integer = 0
    Private mModulo As Modulo
    Private mErrore As Boolean
    Private mTWS As TWS
    Private mLog As Landador.McLog.Log
    ''' <summary>
    ''' Stays True until the baud-rate page sends a configuration over the Ethernet path, and stays
    ''' False even if that send fails.
    ''' </summary>
    Private mEsciSenzaFareNulla As Boolean = True

    Public Sub New(tws As TWS, log As Landador.McLog.Log)
        MyBase.New()

        Me.InitializeComponent()

        mTWS = tws
        mLog = log
    End Sub

    Public ReadOnly Property EsciSenzaFareNulla As Boolean
        Get
            Return mEsciSenzaFareNulla
        End Get
    End Property

    Private Sub frmLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = Res.CommonRes.IconZNET

        ControlUtils.LoadComboBox(Me.cmbBaudRateAttuale, Tabelle.Baudrate)
        ControlUtils.LoadComboBox(Me.cmbBaudRateFinale, Tabelle.Baudrate)

        Me.lblBaudrate.Text = TestiLoc.frmWizardModuli.Baudrate.FormatWith("TWS")
        Me.lblInserimentoModuli.Text = TestiLoc.frmWizardModuli.InserimentoModuli

        If mTWS.TipoProgetto = TipiProgetto.ProgettoZnet Then
            Me.lblFine.Text = TestiLoc.frmWizardModuli.Fine.FormatWith("TWS")
        Else
            Me.lblFine.Text = TestiLoc.frmWizardModuli.FineSeriale
        End If

        ' Both combos start on the same rate, so a wizard cancelled without changes leaves equal
        ' indexes and wizardFine does nothing.
        Me.cmbBaudRateFinale.SelectedItem = mTWS.Serials(1).BaudRate.ToString
        Me.cmbBaudRateAttuale.SelectedItem = mTWS.Serials(1).BaudRate.ToString

        wizard.GotoPage(Me.pgImpostazioniBaudRate)
    End Sub

#Region " Handlers dei pulsanti e delle keys "

    Private Sub wizard_ClickHelp(sender As Object, e As EventArgs) Handles wizard.ClickHelp
        HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

    Private Sub frm_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
        End If
    End Sub

#End Region

#Region " Routine private "

    ''' <summary>
    ''' Sends the MbConf configuration to the TWS and sets mErrore when the send fails, is cancelled
    ''' or throws. Callers set Serials(1).BaudRate first and read mErrore afterward.
    ''' </summary>
    Private Sub scaricaMbConf()
        Try
            OperazioniAsincrone.BeginMbConfToTWS()
            mErrore = OperazioniAsincrone.ErrorOrCancel
        Catch ex As Exception
            mLog.WriteError(ex.Message)
            mErrore = True
        End Try
    End Sub

    ''' <summary>
    ''' Called on cancel to move the TWS to the final baud rate. The cancel argument is not read.
    ''' </summary>
    Private Sub wizardFine(ByVal cancel As Boolean)
        ' Nothing has been sent yet while the wizard is still on the first page.
        If Me.wizard.CurrentPage Is Me.pgImpostazioniBaudRate Then Return

        ' Indexes are compared, so with both combos on the same entry, such as 9600, there is
        ' nothing to switch.
        If Me.cmbBaudRateAttuale.SelectedIndex = Me.cmbBaudRateFinale.SelectedIndex Then Return

        mErrore = False

        ' With an Ethernet link the rate is pushed to the TWS; otherwise only
        ' ParametriPsSlave.BaudRate changes.
        If mTWS.Opzioni.ZprogIsEthernet Then
            mTWS.Serials(1).BaudRate = CInt(Me.cmbBaudRateFinale.SelectedItem)

            Me.scaricaMbConf()

            If mErrore Then
                mLog.WriteError(TestiLoc.frmWizardModuli.ErrRiconfigurazione.FormatWith("TWS"))
            End If
        Else
            ParametriPsSlave.BaudRate = CInt(Me.cmbBaudRateFinale.SelectedItem)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Questa routine configura il baudrate del modulo.
    ''' </summary>
    Private Sub pgImpostazioniBaudRate_BeforeMoveNext(e As CancelEventArgs)
        mErrore = False

        ' On failure, Serials(1) gets back its previous rate and the move is cancelled.
        If mTWS.Opzioni.ZprogIsEthernet Then
            Dim oldBaudRate As Integer = mTWS.Serials(1).BaudRate

            mTWS.Serials(1).BaudRate = CInt(Me.cmbBaudRateAttuale.SelectedItem)

            mEsciSenzaFareNulla = False

            Me.scaricaMbConf()

            e.Cancel = mErrore

            If e.Cancel Then
                mTWS.Serials(1).BaudRate = oldBaudRate
            End If
        Else
            ParametriPsSlave.BaudRate = CInt(Me.cmbBaudRateAttuale.SelectedItem)
        End If
    End Sub

    ''' <summary>
    ''' Verifico se il modulo all'indirizzo inserito è presente
    ''' sul bus seriale e visualizzo a video queste informazioni.
    ''' </summary>
    Private Sub pgAttesaInserimento_BeforeMoveNext(e As CancelEventArgs)
        ' The results are read from OperazioniAsincrone right after this call returns.
        OperazioniAsincrone.BeginTrovaModulo(Me.txtIndirizzoAttuale.Value)

        mVersione = OperazioniAsincrone.VersioneResult
        mTipo = OperazioniAsincrone.TrovaModuloResult

        If mTipo = -1 Then
            ' The not-found label is shown only when the search ended normally; on error or cancel
            ' the page stays as it is.
            If Not OperazioniAsincrone.ErrorOrCancel Then
                Me.lblNoModulo.Visible = True
            End If

            e.Cancel = True

            Return
        Else
            Me.lblNoModulo.Visible = False
        End If

        Try
            ' Creo un modulo temporaneo per poter effettuare la configurazione
            mModulo = mTWS.AggiungiModulo(mTipo, Nothing, mVersione, "")

            ' Elimino a priori il modulo così si libera lo spazio variabili
            ' e non ci saranno problemi nella configurazione.
            mTWS.EliminaModulo(mModulo)

            ' Metto default l'indirizzo del modulo.
            txtIndirizzo.SetValue(mModulo.Indirizzo)

            Me.lblTipoModulo.Text = ImpostazioniModuli.GetImpostazioniModulo(mTipo, mVersione).NomeTipo

            ' The module keeps the address it answers at now, and the address typed on the next
            ' page goes into IndirizzoReg.
            mModulo.Indirizzo = CInt(Me.txtIndirizzoAttuale.Value)
        Catch ex As Exception
            e.Cancel = True
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' In questa routine configuro il regolatore
    ''' </summary>
    Private Sub pgConfigurazioneIndirizzo_BeforeMoveNext(e As CancelEventArgs)
        ' Looks for a module already in the project at the requested new address.
        Dim mod_ As Moduli.Modulo = mTWS.AddressToModulo(CInt(Me.txtIndirizzo.Value))
        Dim mustDelete As Boolean = False

        If mod_ IsNot Nothing Then
            ' For a module of the same type, the existing entry is reconfigured in place of the
            ' temporary one, and mustDelete records that it must not be added again.
            If mod_.Tipo = mModulo.Tipo Then
                If MessageBox.Show(TestiLoc.frmWizardModuli.WarningModuloUguale.FormatWith(mod_.NomeTipo, mod_.Indirizzo), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    mModulo = mod_
                    mustDelete = True

                    ' During the write, the module is reached where it answers now (for example
                    ' 5), while IndirizzoReg holds the new address (for example 7).
                    mModulo.Indirizzo = CInt(Me.txtIndirizzoAttuale.Value)
                Else
                    e.Cancel = True
                    Return
                End If
            Else
                ' A module of a different type is removed from the TWS and from the main form
                ' before the new one takes its address.
                If MessageBox.Show(TestiLoc.frmWizardModuli.WarningModuloDiverso.FormatWith(mod_.NomeTipo, mod_.Indirizzo), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    mTWS.EliminaModulo(mod_)

                    FormMain.EliminaModulo()
                    FormMain.AggiornaModuli()
                Else
                    e.Cancel = True
                    Return
                End If
            End If
        End If

        mErrore = False

        mModulo.BaudRate = BaudrateToID(mModulo, CInt(Me.cmbBaudRateFinale.SelectedItem))
        mModulo.IndirizzoReg = CInt(Me.txtIndirizzo.Value)
        OperazioniAsincrone.BeginWriteConfigModulo(mModulo, mModulo)
        mErrore = OperazioniAsincrone.ErrorOrCancel

        e.Cancel = mErrore

        ' On failure the wizard returns to the detection page. A reused entry gets back the typed
        ' address, which is the one it had in the project.
        If mErrore Then
            Me.wizard.GotoPage(Me.pgAttesaInserimento)
            If mustDelete Then mModulo.Indirizzo = mModulo.IndirizzoReg
            mModulo = Nothing
            MsgBox(TestiLoc.frmWizardModuli.ErrConfigurazione)
        Else
            ' After a successful write the module answers at the new address, for example 7.
            mModulo.Indirizzo = mModulo.IndirizzoReg

            ' Only a newly found module is added to the project and the main form; a reused one
            ' only gets a different message.
            If Not mustDelete Then
                mTWS.Moduli.Add(mModulo)

                FormMain.AggiungiModulo(mModulo)

                lblModuloConfigurato.Text = TestiLoc.frmWizardModuli.InseritoOK.FormatWith(lblTipoModulo.Text)
            Else
                lblModuloConfigurato.Text = TestiLoc.frmWizardModuli.ConfiguratoOK.FormatWith(lblTipoModulo.Text)
            End If

            mModulo.AddVariableNames(True)
            FormMain.AggiornaModuli()
        End If

        ' The note is shown only when the current rate is 9600.
        lblNota.Visible = (CInt(cmbBaudRateAttuale.SelectedItem) = 9600)
    End Sub

    Private Sub wizard_ClickCancel(sender As Object, e As EventArgs) Handles wizard.ClickCancel
        Me.wizardFine(False)
        Me.Close()
    End Sub

    Private Sub wizard_ClickNext(sender As Object, e As WizardPageEventArgs) Handles wizard.ClickNext

    End Sub

    ''' <summary>
    ''' Setting e.Cancel in a page handler keeps the wizard on that page.
    ''' </summary>
    Private Sub wizard_BeforeMoveNext(sender As Object, e As CancelEventArgs) Handles wizard.BeforeMoveNext
        If wizard.CurrentPage Is pgImpostazioniBaudRate Then
            pgImpostazioniBaudRate_BeforeMoveNext(e)
            Return
        End If

        If wizard.CurrentPage Is pgConfigurazioneIndirizzo Then
            pgConfigurazioneIndirizzo_BeforeMoveNext(e)
            Return
        End If

        If wizard.CurrentPage Is pgAttesaInserimento Then
            pgAttesaInserimento_BeforeMoveNext(e)
            Return
        End If
    End Sub
End Class
End Namespace

' Edits the telecontrol sending settings of a TWS object: on Load, toFrm copies mTWS.Telecontrollo
' and its InvioFile settings into the controls, and fromFrm writes them back when Apply, OK or
' Salva runs. Every edit goes through eventiValidazione or the email/FTP checkbox handlers into
' modifica, which sets mModificato and recomputes whether OK and Apply are enabled. btnOK.Enabled
' doubles as the overall validity flag exposed through DatiOK. Because loading values into
' controls fires the same change events, Load must clear the modified state after toFrm.
Imports Landador.Controlli, Landador.Utils, Landador.Extensions

Namespace Finestre
Public Class ctlTeleCommon

    Implements IChiusura

    ''' <summary>
    ''' Shows RegExTextBox2 error messages next to the offending box; owned by this control.
    ''' </summary>
    Private mEP As New ErrorProvider(Me)

    ''' <summary>
    ''' True after any edit since load or the last Apply; cleared by Apply and Cancel, and settable
    ''' from outside through Modificato.
    ''' </summary>
    Private mModificato As Boolean

    Private mTWS As TWS
    ''' <summary>
    ''' Each period combo gets its own copy of the same language table, so the two lists do not
    ''' share one data source.
    ''' </summary>
    Private mDtDati As DataTable
    Private mDtAllarmi As DataTable

    ''' <summary>
    ''' Only stores the object; the controls are filled later, in Load.
    ''' </summary>
    Public Sub New(ByVal tws As TWS)
        ' la chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata InitializeComponent().
        mTWS = tws
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This combo is read and written by SelectedIndex, not SelectedValue, so the row order of
        ' this table is what SdDeleteFileAfter stores.
        ControlUtils.SetDataSourceCombo(Me.cmbDeleteAfter, Config.TabLingua.TelecontrolloDeleteAfter)

        'Si crea una copia della tab della lingua
        mDtDati = Config.TabLingua.TelecontrolloPeriodo.Copy()
        ControlUtils.SetDataSourceCombo(Me.cmbPeriodoDati, mDtDati)

        mDtAllarmi = Config.TabLingua.TelecontrolloPeriodo.Copy()
        ControlUtils.SetDataSourceCombo(Me.cmbPeriodoAllarmi, mDtAllarmi)

        ' toFrm raises the change handlers, which call modifica and mark the form modified; the
        ' two resets below undo that, while the OK state computed by those handlers is kept.
        toFrm()
        mModificato = False
        btnApplica.Enabled = False
    End Sub

    ''' <summary>
    ''' The two SMS sub-controls load their own part directly from the same TWS object.
    ''' </summary>
    Private Overloads Sub toFrm()
        txtNomeRTU.Text = mTWS.Telecontrollo.NomeRTU


        With mTWS.Telecontrollo.InvioFile
            chkIsEmailDati.Checked = .IsEmailDati
            chkIsFtpDati.Checked = .IsFtpDati
            chkIsSdDati.Checked = .IsSdDati
            chkDebugDati.Checked = .DebugDati
            dtpOraInvioDati.Value = .OraInvioDati
            cmbPeriodoDati.SelectedValue = .PeriodoDati

            chkIsEmailAllarmi.Checked = .IsEmailAllarmi
            chkIsFtpAllarmi.Checked = .IsFtpAllarmi
            chkIsSdAllarmi.Checked = .IsSdAllarmi
            chkDebugAllarmi.Checked = .DebugAllarmi
            dtpOraInvioAllarmi.Value = .OraInvioAllarmi
            cmbPeriodoAllarmi.SelectedValue = .PeriodoAllarmi
            txtNumMaxAllarmi.SetValue(.NumMaxAllarmi)


            txtOggetto.Text = .EmailObject
            txtEmailFrom.Text = .EmailFrom
            txtEmailTo.Text = .EmailTo
            txtServerEmail.Text = .EmailServer
            txtPortEmail.SetValue(.EmailPort)
            chkEmailEncryption.Checked = .EmailEncryption
            txtUserEmail.Text = .EmailUser
            txtPasswordEmail.Text = .EmailPassword

            txtServerFTP.Text = .FtpServer
            txtPortFTP.SetValue(.FtpPort)
            txtUserFTP.Text = .FtpUser
            txtPasswordFTP.Text = .FtpPassword
            txtPathFtp.Text = .FtpPath

            ' The stored value is a position: 2 selects the third row of the delete-after table.
            cmbDeleteAfter.SelectedIndex = .SdDeleteFileAfter
        End With

        Me.ctlSettingSMS.ToCtl(mTWS)
        ctlAlarmiSmsImpostazioni.ToCtl(mTWS)
    End Sub

    ''' <summary>
    ''' Decimal.ToInt32 truncates toward zero, so 25.9 becomes 25, and it throws OverflowException
    ''' outside the Int32 range. The last step flags the TWS object itself as changed.
    ''' </summary>
    Private Overloads Sub fromFrm()
        mTWS.Telecontrollo.NomeRTU = txtNomeRTU.Text

        With mTWS.Telecontrollo.InvioFile
            .IsEmailDati = chkIsEmailDati.Checked
            .IsFtpDati = chkIsFtpDati.Checked
            .IsSdDati = chkIsSdDati.Checked
            .DebugDati = chkDebugDati.Checked
            .OraInvioDati = dtpOraInvioDati.Value
            .PeriodoDati = cmbPeriodoDati.SelectedValue

            .IsEmailAllarmi = chkIsEmailAllarmi.Checked
            .IsFtpAllarmi = chkIsFtpAllarmi.Checked
            .IsSdAllarmi = chkIsSdAllarmi.Checked
            .DebugAllarmi = chkDebugAllarmi.Checked
            .OraInvioAllarmi = dtpOraInvioAllarmi.Value
            .PeriodoAllarmi = cmbPeriodoAllarmi.SelectedValue
            .NumMaxAllarmi = Decimal.ToInt32(txtNumMaxAllarmi.Value)


            .EmailObject = txtOggetto.Text
            .EmailFrom = txtEmailFrom.Text
            .EmailTo = txtEmailTo.Text
            .EmailServer = txtServerEmail.Text
            .EmailPort = Decimal.ToInt32(txtPortEmail.Value)
            .EmailEncryption = chkEmailEncryption.Checked
            .EmailUser = txtUserEmail.Text
            .EmailPassword = txtPasswordEmail.Text

            .FtpServer = txtServerFTP.Text
            .FtpPort = Decimal.ToInt32(txtPortFTP.Value)
            .FtpUser = txtUserFTP.Text
            .FtpPassword = txtPasswordFTP.Text
            .FtpPath = txtPathFtp.Text

            .SdDeleteFileAfter = cmbDeleteAfter.SelectedIndex
        End With

        Me.ctlSettingSMS.FromCtl()
        ctlAlarmiSmsImpostazioni.FromCtl()
        mTWS.Modificato = True
    End Sub

    ''' <summary>
    ''' Se l'evento è generato da un RegEx ..
    '''   visualizza la coloritura del campo
    ''' Esegui comunque la validazione completa.
    ''' 
    ''' L'evento di validazione può essere richiamato anche durante il FromFrm.
    ''' Cioè quando manualmente vengono confrontati i dati e valorizzati
    ''' gli oggetti del DB
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' NOTA: Se risultano necessarie delle validazioni più complesse
    ''' è possibile sottoscrivere il metodo RegEx.Validazione per
    ''' definire delle regole di validazione custom
    ''' </remarks>
    Private Sub eventiValidazione(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles txtNumMaxAllarmi.TextChanged, cmbDeleteAfter.SelectedIndexChanged, _
                    txtOggetto.TextChanged, txtEmailTo.TextChanged, txtEmailFrom.TextChanged, _
                    txtNomeRTU.TextChanged, _
                    ctlSettingSMS.TextChanged, ctlAlarmiSmsImpostazioni.TextChanged, _
                    chkIsSdAllarmi.CheckedChanged, chkIsSdDati.CheckedChanged, _
                    chkDebugAllarmi.CheckedChanged, chkDebugDati.CheckedChanged, _
                    cmbPeriodoDati.SelectedIndexChanged, dtpOraInvioDati.ValueChanged, _
                    cmbPeriodoAllarmi.SelectedIndexChanged, dtpOraInvioAllarmi.ValueChanged, _
                    txtServerFTP.TextChanged, txtUserFTP.TextChanged, txtPasswordFTP.TextChanged, _
                    txtServerEmail.TextChanged, txtUserEmail.TextChanged, txtPasswordEmail.TextChanged, _
                    chkEmailEncryption.CheckedChanged, txtPathFtp.TextChanged, _
                    txtPortFTP.TextChanged, txtPortEmail.TextChanged
        ' Only RegExTextBox2 senders get an error icon; checkboxes, combos, date pickers and the
        ' SMS controls just go on to modifica.
        If TypeOf sender Is RegExTextBox2 Then
            Dim rtb As RegExTextBox2 = sender
            If rtb.IsValid Then
                mEP.SetError(rtb, String.Empty)
            Else
                mEP.SetError(rtb, rtb.GetErrorMessage())
            End If
        End If
        modifica()
    End Sub

    Private Sub modifica()
        mModificato = True
        ' Validity depends only on the RTU name, the six email boxes, the FTP server, user and
        ' password, and ctlAlarmiSmsImpostazioni. The ports, the FTP path and ctlSettingSMS only
        ' mark the form modified.
        btnOK.Enabled = txtNomeRTU.IsValid AndAlso parametriEmailOK() AndAlso parametriFtpOK() AndAlso _
                        ctlAlarmiSmsImpostazioni.IsOK
        ' mModificato was just set, so Apply is enabled exactly when OK is.
        btnApplica.Enabled = btnOK.Enabled AndAlso mModificato
    End Sub

    Private Function parametriEmailOK() As Boolean
        Return txtOggetto.IsValid AndAlso txtEmailFrom.IsValid AndAlso txtEmailTo.IsValid AndAlso _
                txtUserEmail.IsValid AndAlso txtPasswordEmail.IsValid AndAlso txtServerEmail.IsValid
    End Function
    Private Function parametriFtpOK() As Boolean
        Return txtServerFTP.IsValid AndAlso txtUserFTP.IsValid AndAlso txtPasswordFTP.IsValid
    End Function

    '-------------------------------------------------------------------------------
    ' I seguenti metodi devono essere implementati qualsiasi sia la variazione della form
    '-------------------------------------------------------------------------------
    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        ' Write first, then clear the flag, so a failing write leaves the form still marked
        ' modified.
        fromFrm()
        mModificato = False
        btnApplica.Enabled = False
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' OK reuses Apply. PerformClick does nothing while Apply is disabled, so an unchanged form
        ' closes without writing.
        btnApplica.PerformClick()
        MyBase.Dispose()
    End Sub
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ' Nothing reaches mTWS except through fromFrm, so cancelling only has to drop the flag
        ' before closing.
        mModificato = False
        btnApplica.Enabled = False
        MyBase.Dispose()
    End Sub

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' The help topic is the selected tab's Tag, which must be set; a tab with no Tag throws on
        ' ToString.
        If e.KeyCode = Keys.F1 Then
            Config.HTMLHelp.VisualizzaTopic(Me.tc.SelectedTab.Tag.ToString(), Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Me.tc.SelectedTab.Tag.ToString(), Nothing)
    End Sub

    ''' <summary>
    ''' Reports the same validity that enables OK.
    ''' </summary>
    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return btnOK.Enabled
        End Get
    End Property

    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return mModificato
        End Get
        Set(ByVal value As Boolean)
            mModificato = value
        End Set
    End Property

    ''' <summary>
    ''' Goes through Apply, so it writes nothing while Apply is disabled.
    ''' </summary>
    Public Sub Salva() Implements IChiusura.Salva
        btnApplica.PerformClick()
    End Sub

    Private Sub chkIsEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsEmailDati.CheckedChanged, chkIsEmailAllarmi.CheckedChanged
        ' One flag covers both data and alarm sending. For example, with Dati checked and Allarmi
        ' unchecked, isEmail is True and all six email boxes get ZeroOrOne = False. modifica then
        ' re-checks validity.
        Dim isEmail As Boolean = chkIsEmailDati.Checked OrElse chkIsEmailAllarmi.Checked
        txtOggetto.ZeroOrOne = Not isEmail
        txtEmailFrom.ZeroOrOne = Not isEmail
        txtEmailTo.ZeroOrOne = Not isEmail
        txtServerEmail.ZeroOrOne = Not isEmail
        txtUserEmail.ZeroOrOne = Not isEmail
        txtPasswordEmail.ZeroOrOne = Not isEmail
        modifica()
    End Sub

    ''' <summary>
    ''' Same scheme for FTP; the FTP port and path are left unchanged.
    ''' </summary>
    Private Sub chkIsFtp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsFtpDati.CheckedChanged, chkIsFtpAllarmi.CheckedChanged
        Dim isFtp As Boolean = chkIsFtpDati.Checked OrElse chkIsFtpAllarmi.Checked
        txtServerFTP.ZeroOrOne = Not isFtp
        txtUserFTP.ZeroOrOne = Not isFtp
        txtPasswordFTP.ZeroOrOne = Not isFtp
        modifica()
    End Sub

End Class
End Namespace

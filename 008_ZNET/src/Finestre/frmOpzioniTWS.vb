' Lets the user choose which log message kinds (warnings, data, errors, trace, exceptions, info)
' are shown in the on-screen list and which are written to file, plus several project options held
' by the TWS object. On load the form copies the current values into check boxes. OK copies them
' back, reassigns both option objects to the log and flags the TWS as modified, while Annulla
' closes without writing anything. Help opens from F1 or a button, using the form's Tag as topic.
Namespace Finestre
Public Class frmOpzioniTWS

    Private mOpzioniLogFile As Landador.McLog.OpzioniLog
    Private mOpzioniLogLV As Landador.McLog.OpzioniLog
    Private mLog As Landador.McLog.Log

    Private mTWS As TWS

    ''' <summary>
    ''' The two option objects are read from the log once here, so the form edits those instances
    ''' and applica later assigns them back.
    ''' </summary>
    Public Sub New(ByVal plc As TWS, ByVal Log As Landador.McLog.Log)

        InitializeComponent()
        mLog = Log
        mOpzioniLogFile = Log.OpzioniLogFile
        mOpzioniLogLV = Log.OpzioniLogLV

        mTWS = plc

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.applica()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes every check box back into the options, so it must run before Close; the cancel path
    ''' skips it and leaves all settings as they were.
    ''' </summary>
    Private Sub applica()

        With mOpzioniLogLV
            .Avviso = chkVisAvvisi.Checked
            .Dati = chkVisDati.Checked
            .Errore = chkVisErrori.Checked
            .Trace = chkVisTrace.Checked
            .Exception = chkVisException.Checked
            .Info = chkVisInfo.Checked
        End With
        ' Reassigned after editing so the log receives the updated settings through its own
        ' assignment.
        mLog.OpzioniLogLV = mOpzioniLogLV

        With mOpzioniLogFile
            .Avviso = chkLogAvvisi.Checked
            .Dati = chkLogDati.Checked
            .Errore = chkLogErrori.Checked
            .Trace = chkLogTrace.Checked
            .Exception = chkLogException.Checked
            .Info = chkLogInfo.Checked
        End With
        mLog.OpzioniLogFile = mOpzioniLogFile

        With mTWS.Opzioni
            .BloccoBaudrate = chkBloccoBaudrate.Checked
            .BloccoColonnaInput = chkBloccoColonnaInput.Checked
            .FTPRetryEnabled = chkFTPRetryEnabled.Checked
            .UploadZipToTarget = chkUploadZipToTarget.Checked
            .ComplexVarSeparateSegment = chkCtSeg.Checked
        End With

        ' Set on every OK, even when no box was changed.
        mTWS.Modificato = True

    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = Res.CommonRes.IconZNET

        ' Zip upload is editable only for Linux targets, but its loaded value is still shown and
        ' written back when disabled.
        chkUploadZipToTarget.Enabled = mTWS.IsLinux

        With mOpzioniLogLV
            chkVisAvvisi.Checked = .Avviso
            chkVisDati.Checked = .Dati
            chkVisErrori.Checked = .Errore
            chkVisTrace.Checked = .Trace
            chkVisException.Checked = .Exception
            chkVisInfo.Checked = .Info
        End With

        With mOpzioniLogFile
            chkLogAvvisi.Checked = .Avviso
            chkLogDati.Checked = .Dati
            chkLogErrori.Checked = .Errore
            chkLogTrace.Checked = .Trace
            chkLogException.Checked = .Exception
            chkLogInfo.Checked = .Info
        End With

        With mTWS.Opzioni
            chkBloccoBaudrate.Checked = .BloccoBaudrate
            chkBloccoColonnaInput.Checked = .BloccoColonnaInput
            chkFTPRetryEnabled.Checked = .FTPRetryEnabled
            chkUploadZipToTarget.Checked = .UploadZipToTarget
            chkCtSeg.Checked = .ComplexVarSeparateSegment
        End With

        ' Baud-rate lock and FTP retry are editable only for the ZNET project type; when disabled
        ' they keep and write back their loaded values.
        chkBloccoBaudrate.Enabled = (mTWS.TipoProgetto = Config.TipiProgetto.ZNET)
        chkFTPRetryEnabled.Enabled = chkBloccoBaudrate.Enabled

    End Sub

    Private Sub cmdAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnnulla.Click
        Me.Close()
    End Sub

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Relies on the form's Tag holding the help topic name, as does the Help button.
        If e.KeyCode() = Keys.F1 Then Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString(), Nothing)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString(), Nothing)
    End Sub

End Class
End Namespace

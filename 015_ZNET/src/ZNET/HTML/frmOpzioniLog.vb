' Lets the user edit two sets of log-category flags (warnings, data, errors, trace, exceptions,
' info) held by a Log: OpzioniLogLV, shown in the chkVis boxes, and OpzioniLogFile, shown in the
' chkLog boxes. The constructor reads both option objects once. Load copies them into the check
' boxes. Apply copies the boxes back and reassigns them to the Log, and OK runs Apply before
' closing.
Imports Landador.McLog
Namespace ZNET.HTML
Friend Class frmOpzioniLog
    Inherits System.Windows.Forms.Form

    Private mOpzioniLogFile As OpzioniLog
    Private mOpzioniLogLV As OpzioniLog
    Private mLog As Log
#Region " Codice generato da Progettazione Windows Form "

    Public Sub New(ByVal Log As Landador.McLog.Log)
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' These fields are the only source for Load and the only target for Apply, so the Log is
        ' not read again after construction.
        mLog = Log
        mOpzioniLogFile = Log.OpzioniLogFile
        mOpzioniLogLV = Log.OpzioniLogLV
    End Sub

#End Region

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Nothing is passed for sender and e because the Apply handler ignores both.
        btnApplica_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    Private Sub btnApplica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        mOpzioniLogLV.Avviso = chkVisAvvisi.Checked
        mOpzioniLogLV.Dati = chkVisDati.Checked
        mOpzioniLogLV.Errore = chkVisErrori.Checked
        mOpzioniLogLV.Trace = chkVisTrace.Checked
        mOpzioniLogLV.Exception = chkVisException.Checked
        mOpzioniLogLV.Info = chkVisInfo.Checked

        ' Assigning through the Log property delivers the edits even if the object read in the
        ' constructor was a copy.
        mLog.OpzioniLogLV = mOpzioniLogLV

        mOpzioniLogFile.Avviso = chkLogAvvisi.Checked
        mOpzioniLogFile.Dati = chkLogDati.Checked
        mOpzioniLogFile.Errore = chkLogErrori.Checked
        mOpzioniLogFile.Trace = chkLogTrace.Checked
        mOpzioniLogFile.Exception = chkLogException.Checked
        mOpzioniLogFile.Info = chkLogInfo.Checked

        mLog.OpzioniLogFile = mOpzioniLogFile
    End Sub

    Private Sub frmOpzioni_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconWebEditor

        chkVisAvvisi.Checked = mOpzioniLogLV.Avviso
        chkVisDati.Checked = mOpzioniLogLV.Dati
        chkVisErrori.Checked = mOpzioniLogLV.Errore
        chkVisTrace.Checked = mOpzioniLogLV.Trace
        chkVisException.Checked = mOpzioniLogLV.Exception
        chkVisInfo.Checked = mOpzioniLogLV.Info

        chkLogAvvisi.Checked = mOpzioniLogFile.Avviso
        chkLogDati.Checked = mOpzioniLogFile.Dati
        chkLogErrori.Checked = mOpzioniLogFile.Errore
        chkLogTrace.Checked = mOpzioniLogFile.Trace
        chkLogException.Checked = mOpzioniLogFile.Exception
        chkLogInfo.Checked = mOpzioniLogFile.Info

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

    End Sub
End Class
End Namespace

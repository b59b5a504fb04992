Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpzioniTWS
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpzioniTWS))
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdAnnulla = New System.Windows.Forms.Button()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkCtSeg = New System.Windows.Forms.CheckBox()
        Me.chkUploadZipToTarget = New System.Windows.Forms.CheckBox()
        Me.chkBloccoColonnaInput = New System.Windows.Forms.CheckBox()
        Me.chkFTPRetryEnabled = New System.Windows.Forms.CheckBox()
        Me.chkBloccoBaudrate = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkVisInfo = New System.Windows.Forms.CheckBox()
        Me.chkVisErrori = New System.Windows.Forms.CheckBox()
        Me.chkVisDati = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkLogInfo = New System.Windows.Forms.CheckBox()
        Me.chkLogErrori = New System.Windows.Forms.CheckBox()
        Me.chkLogDati = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkVisException = New System.Windows.Forms.CheckBox()
        Me.chkVisTrace = New System.Windows.Forms.CheckBox()
        Me.chkVisAvvisi = New System.Windows.Forms.CheckBox()
        Me.chkLogException = New System.Windows.Forms.CheckBox()
        Me.chkLogTrace = New System.Windows.Forms.CheckBox()
        Me.chkLogAvvisi = New System.Windows.Forms.CheckBox()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        resources.ApplyResources(Me.cmdOK, "cmdOK")
        Me.cmdOK.Name = "cmdOK"
        '
        'cmdAnnulla
        '
        resources.ApplyResources(Me.cmdAnnulla, "cmdAnnulla")
        Me.cmdAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAnnulla.Name = "cmdAnnulla"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.chkCtSeg)
        Me.GroupBox2.Controls.Add(Me.chkUploadZipToTarget)
        Me.GroupBox2.Controls.Add(Me.chkBloccoColonnaInput)
        Me.GroupBox2.Controls.Add(Me.chkFTPRetryEnabled)
        Me.GroupBox2.Controls.Add(Me.chkBloccoBaudrate)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'chkCtSeg
        '
        resources.ApplyResources(Me.chkCtSeg, "chkCtSeg")
        Me.chkCtSeg.Name = "chkCtSeg"
        '
        'chkUploadZipToTarget
        '
        resources.ApplyResources(Me.chkUploadZipToTarget, "chkUploadZipToTarget")
        Me.chkUploadZipToTarget.Name = "chkUploadZipToTarget"
        '
        'chkBloccoColonnaInput
        '
        resources.ApplyResources(Me.chkBloccoColonnaInput, "chkBloccoColonnaInput")
        Me.chkBloccoColonnaInput.Name = "chkBloccoColonnaInput"
        '
        'chkFTPRetryEnabled
        '
        resources.ApplyResources(Me.chkFTPRetryEnabled, "chkFTPRetryEnabled")
        Me.chkFTPRetryEnabled.Name = "chkFTPRetryEnabled"
        '
        'chkBloccoBaudrate
        '
        resources.ApplyResources(Me.chkBloccoBaudrate, "chkBloccoBaudrate")
        Me.chkBloccoBaudrate.Name = "chkBloccoBaudrate"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.chkVisInfo)
        Me.GroupBox1.Controls.Add(Me.chkVisErrori)
        Me.GroupBox1.Controls.Add(Me.chkVisDati)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'chkVisInfo
        '
        resources.ApplyResources(Me.chkVisInfo, "chkVisInfo")
        Me.chkVisInfo.Name = "chkVisInfo"
        '
        'chkVisErrori
        '
        resources.ApplyResources(Me.chkVisErrori, "chkVisErrori")
        Me.chkVisErrori.Name = "chkVisErrori"
        '
        'chkVisDati
        '
        resources.ApplyResources(Me.chkVisDati, "chkVisDati")
        Me.chkVisDati.Name = "chkVisDati"
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.chkLogInfo)
        Me.GroupBox3.Controls.Add(Me.chkLogErrori)
        Me.GroupBox3.Controls.Add(Me.chkLogDati)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'chkLogInfo
        '
        resources.ApplyResources(Me.chkLogInfo, "chkLogInfo")
        Me.chkLogInfo.Name = "chkLogInfo"
        '
        'chkLogErrori
        '
        resources.ApplyResources(Me.chkLogErrori, "chkLogErrori")
        Me.chkLogErrori.Name = "chkLogErrori"
        '
        'chkLogDati
        '
        resources.ApplyResources(Me.chkLogDati, "chkLogDati")
        Me.chkLogDati.Name = "chkLogDati"
        '
        'GroupBox4
        '
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Controls.Add(Me.chkVisException)
        Me.GroupBox4.Controls.Add(Me.chkVisTrace)
        Me.GroupBox4.Controls.Add(Me.chkVisAvvisi)
        Me.GroupBox4.Controls.Add(Me.chkLogException)
        Me.GroupBox4.Controls.Add(Me.chkLogTrace)
        Me.GroupBox4.Controls.Add(Me.chkLogAvvisi)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'chkVisException
        '
        resources.ApplyResources(Me.chkVisException, "chkVisException")
        Me.chkVisException.Name = "chkVisException"
        '
        'chkVisTrace
        '
        resources.ApplyResources(Me.chkVisTrace, "chkVisTrace")
        Me.chkVisTrace.Name = "chkVisTrace"
        '
        'chkVisAvvisi
        '
        resources.ApplyResources(Me.chkVisAvvisi, "chkVisAvvisi")
        Me.chkVisAvvisi.Name = "chkVisAvvisi"
        '
        'chkLogException
        '
        resources.ApplyResources(Me.chkLogException, "chkLogException")
        Me.chkLogException.Name = "chkLogException"
        '
        'chkLogTrace
        '
        resources.ApplyResources(Me.chkLogTrace, "chkLogTrace")
        Me.chkLogTrace.Name = "chkLogTrace"
        '
        'chkLogAvvisi
        '
        resources.ApplyResources(Me.chkLogAvvisi, "chkLogAvvisi")
        Me.chkLogAvvisi.Name = "chkLogAvvisi"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'frmOpzioniTWS
        '
        Me.AcceptButton = Me.cmdOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.cmdAnnulla
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnApplica)
        Me.Controls.Add(Me.cmdAnnulla)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOpzioniTWS"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Configuratore/Opzioni.htm"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkFTPRetryEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkBloccoBaudrate As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkVisInfo As System.Windows.Forms.CheckBox
    Friend WithEvents chkVisErrori As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkLogInfo As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogErrori As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkVisException As System.Windows.Forms.CheckBox
    Friend WithEvents chkVisTrace As System.Windows.Forms.CheckBox
    Friend WithEvents chkVisAvvisi As System.Windows.Forms.CheckBox
    Friend WithEvents chkVisDati As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogException As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogTrace As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogAvvisi As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogDati As System.Windows.Forms.CheckBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents chkBloccoColonnaInput As System.Windows.Forms.CheckBox
    Friend WithEvents chkUploadZipToTarget As System.Windows.Forms.CheckBox
    Friend WithEvents chkCtSeg As System.Windows.Forms.CheckBox
End Class
End Namespace

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmVariabiliLog
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tc As TD.SandDock.TabControl
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents tpTrend As TD.SandDock.TabPage
    Friend WithEvents tpGroup1 As TD.SandDock.TabPage
    Friend WithEvents tpGroup2 As TD.SandDock.TabPage
    Friend WithEvents tpGroup3 As TD.SandDock.TabPage
    Friend WithEvents chkGruppo1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGruppo2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGruppo3 As System.Windows.Forms.CheckBox
    Friend WithEvents ctlGruppo1 As ZNET.ctlGruppoVarLog
    Friend WithEvents txtPeriodoCamp1 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNumCampioni3 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNumCampioni2 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNumCampioni1 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtPeriodoCamp3 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtPeriodoCamp2 As Landador.Controlli.RegExTextBox2
    Friend WithEvents ctlGruppo2 As ZNET.ctlGruppoVarLog
    Friend WithEvents ctlGruppo3 As ZNET.ctlGruppoVarLog
    Friend WithEvents chkCSV3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCSV2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCSV1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblDurata1 As System.Windows.Forms.Label
    Friend WithEvents lblDurata2 As System.Windows.Forms.Label
    Friend WithEvents lblDurata3 As System.Windows.Forms.Label
    Friend WithEvents LabelEx1 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx2 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx3 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx4 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx5 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx6 As Landador.Controlli.LabelEx
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelEx7 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx8 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx9 As Landador.Controlli.LabelEx
    Friend WithEvents chkTrigger1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrigger2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrigger3 As System.Windows.Forms.CheckBox
    Friend WithEvents tpGroup4 As TD.SandDock.TabPage
    Friend WithEvents ctlGruppo4 As ZNET.ctlGruppoVarLog
    Friend WithEvents chkCSV4 As System.Windows.Forms.CheckBox
    Friend WithEvents txtNumCampioni4 As Landador.Controlli.RegExTextBox2
    Friend WithEvents chkGruppo4 As System.Windows.Forms.CheckBox
    Friend WithEvents txtPeriodoCamp4 As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblDurata4 As System.Windows.Forms.Label
    Friend WithEvents chkTrigger4 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelEx10 As Landador.Controlli.LabelEx
    Friend WithEvents GroupBox4aaa As System.Windows.Forms.GroupBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVariabiliLog))
        Me.tc = New TD.SandDock.TabControl
        Me.tpTrend = New TD.SandDock.TabPage
        Me.LabelEx10 = New Landador.Controlli.LabelEx
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.chkCSV4 = New System.Windows.Forms.CheckBox
        Me.txtNumCampioni4 = New Landador.Controlli.RegExTextBox2
        Me.chkGruppo4 = New System.Windows.Forms.CheckBox
        Me.txtPeriodoCamp4 = New Landador.Controlli.RegExTextBox2
        Me.lblDurata4 = New System.Windows.Forms.Label
        Me.chkTrigger4 = New System.Windows.Forms.CheckBox
        Me.LabelEx9 = New Landador.Controlli.LabelEx
        Me.LabelEx8 = New Landador.Controlli.LabelEx
        Me.LabelEx7 = New Landador.Controlli.LabelEx
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkGruppo1 = New System.Windows.Forms.CheckBox
        Me.txtPeriodoCamp1 = New Landador.Controlli.RegExTextBox2
        Me.chkTrigger1 = New System.Windows.Forms.CheckBox
        Me.lblDurata1 = New System.Windows.Forms.Label
        Me.chkCSV1 = New System.Windows.Forms.CheckBox
        Me.txtNumCampioni1 = New Landador.Controlli.RegExTextBox2
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblDurata2 = New System.Windows.Forms.Label
        Me.chkGruppo2 = New System.Windows.Forms.CheckBox
        Me.txtPeriodoCamp2 = New Landador.Controlli.RegExTextBox2
        Me.chkCSV2 = New System.Windows.Forms.CheckBox
        Me.txtNumCampioni2 = New Landador.Controlli.RegExTextBox2
        Me.chkTrigger2 = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkCSV3 = New System.Windows.Forms.CheckBox
        Me.txtNumCampioni3 = New Landador.Controlli.RegExTextBox2
        Me.chkGruppo3 = New System.Windows.Forms.CheckBox
        Me.txtPeriodoCamp3 = New Landador.Controlli.RegExTextBox2
        Me.lblDurata3 = New System.Windows.Forms.Label
        Me.chkTrigger3 = New System.Windows.Forms.CheckBox
        Me.GroupBox4aaa = New System.Windows.Forms.GroupBox
        Me.LabelEx1 = New Landador.Controlli.LabelEx
        Me.LabelEx4 = New Landador.Controlli.LabelEx
        Me.LabelEx3 = New Landador.Controlli.LabelEx
        Me.LabelEx2 = New Landador.Controlli.LabelEx
        Me.LabelEx5 = New Landador.Controlli.LabelEx
        Me.LabelEx6 = New Landador.Controlli.LabelEx
        Me.tpGroup1 = New TD.SandDock.TabPage
        Me.ctlGruppo1 = New ZNET.ctlGruppoVarLog
        Me.tpGroup2 = New TD.SandDock.TabPage
        Me.ctlGruppo2 = New ZNET.ctlGruppoVarLog
        Me.tpGroup3 = New TD.SandDock.TabPage
        Me.ctlGruppo3 = New ZNET.ctlGruppoVarLog
        Me.tpGroup4 = New TD.SandDock.TabPage
        Me.ctlGruppo4 = New ZNET.ctlGruppoVarLog
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.lblNomeModulo = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnApplica = New System.Windows.Forms.Button
        Me.tc.SuspendLayout()
        Me.tpTrend.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4aaa.SuspendLayout()
        Me.tpGroup1.SuspendLayout()
        Me.tpGroup2.SuspendLayout()
        Me.tpGroup3.SuspendLayout()
        Me.tpGroup4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpTrend)
        Me.tc.Controls.Add(Me.tpGroup1)
        Me.tc.Controls.Add(Me.tpGroup2)
        Me.tc.Controls.Add(Me.tpGroup3)
        Me.tc.Controls.Add(Me.tpGroup4)
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.Name = "tc"
        Me.tc.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer
        '
        'tpTrend
        '
        resources.ApplyResources(Me.tpTrend, "tpTrend")
        CType(Me.tpTrend, System.Windows.Forms.Panel).BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpTrend.Controls.Add(Me.LabelEx10)
        Me.tpTrend.Controls.Add(Me.GroupBox4)
        Me.tpTrend.Controls.Add(Me.LabelEx9)
        Me.tpTrend.Controls.Add(Me.LabelEx8)
        Me.tpTrend.Controls.Add(Me.LabelEx7)
        Me.tpTrend.Controls.Add(Me.GroupBox1)
        Me.tpTrend.Controls.Add(Me.GroupBox2)
        Me.tpTrend.Controls.Add(Me.GroupBox3)
        Me.tpTrend.Controls.Add(Me.GroupBox4aaa)
        Me.tpTrend.Name = "tpTrend"
        Me.tpTrend.Tag = "Guida\Telecontrollo\LogDati.htm"
        '
        'LabelEx10
        '
        resources.ApplyResources(Me.LabelEx10, "LabelEx10")
        Me.LabelEx10.Name = "LabelEx10"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkCSV4)
        Me.GroupBox4.Controls.Add(Me.txtNumCampioni4)
        Me.GroupBox4.Controls.Add(Me.chkGruppo4)
        Me.GroupBox4.Controls.Add(Me.txtPeriodoCamp4)
        Me.GroupBox4.Controls.Add(Me.lblDurata4)
        Me.GroupBox4.Controls.Add(Me.chkTrigger4)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'chkCSV4
        '
        resources.ApplyResources(Me.chkCSV4, "chkCSV4")
        Me.chkCSV4.Name = "chkCSV4"
        '
        'txtNumCampioni4
        '
        resources.ApplyResources(Me.txtNumCampioni4, "txtNumCampioni4")
        Me.txtNumCampioni4.MaxValue = "10000"
        Me.txtNumCampioni4.MinValue = "1"
        Me.txtNumCampioni4.Name = "txtNumCampioni4"
        Me.txtNumCampioni4.Pattern = "^(-?[0-9]+)$"
        Me.txtNumCampioni4.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Interi
        Me.txtNumCampioni4.RegExType = Landador.RegularExpressions.RegExp.Patterns.Interi
        '
        'chkGruppo4
        '
        resources.ApplyResources(Me.chkGruppo4, "chkGruppo4")
        Me.chkGruppo4.Name = "chkGruppo4"
        '
        'txtPeriodoCamp4
        '
        resources.ApplyResources(Me.txtPeriodoCamp4, "txtPeriodoCamp4")
        Me.txtPeriodoCamp4.MaxValue = "7200"
        Me.txtPeriodoCamp4.MinValue = "10"
        Me.txtPeriodoCamp4.Name = "txtPeriodoCamp4"
        Me.txtPeriodoCamp4.Pattern = "^(-?[0-9]+)$"
        Me.txtPeriodoCamp4.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Interi
        Me.txtPeriodoCamp4.RegExType = Landador.RegularExpressions.RegExp.Patterns.Interi
        '
        'lblDurata4
        '
        Me.lblDurata4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblDurata4, "lblDurata4")
        Me.lblDurata4.Name = "lblDurata4"
        '
        'chkTrigger4
        '
        resources.ApplyResources(Me.chkTrigger4, "chkTrigger4")
        Me.chkTrigger4.Name = "chkTrigger4"
        '
        'LabelEx9
        '
        resources.ApplyResources(Me.LabelEx9, "LabelEx9")
        Me.LabelEx9.Name = "LabelEx9"
        '
        'LabelEx8
        '
        resources.ApplyResources(Me.LabelEx8, "LabelEx8")
        Me.LabelEx8.Name = "LabelEx8"
        '
        'LabelEx7
        '
        resources.ApplyResources(Me.LabelEx7, "LabelEx7")
        Me.LabelEx7.Name = "LabelEx7"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkGruppo1)
        Me.GroupBox1.Controls.Add(Me.txtPeriodoCamp1)
        Me.GroupBox1.Controls.Add(Me.chkTrigger1)
        Me.GroupBox1.Controls.Add(Me.lblDurata1)
        Me.GroupBox1.Controls.Add(Me.chkCSV1)
        Me.GroupBox1.Controls.Add(Me.txtNumCampioni1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'chkGruppo1
        '
        resources.ApplyResources(Me.chkGruppo1, "chkGruppo1")
        Me.chkGruppo1.Name = "chkGruppo1"
        '
        'txtPeriodoCamp1
        '
        resources.ApplyResources(Me.txtPeriodoCamp1, "txtPeriodoCamp1")
        Me.txtPeriodoCamp1.MaxValue = "7200"
        Me.txtPeriodoCamp1.MinValue = "10"
        Me.txtPeriodoCamp1.Name = "txtPeriodoCamp1"
        Me.txtPeriodoCamp1.Pattern = "^(-?[0-9]+)$"
        Me.txtPeriodoCamp1.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Interi
        Me.txtPeriodoCamp1.RegExType = Landador.RegularExpressions.RegExp.Patterns.Interi
        '
        'chkTrigger1
        '
        resources.ApplyResources(Me.chkTrigger1, "chkTrigger1")
        Me.chkTrigger1.Name = "chkTrigger1"
        '
        'lblDurata1
        '
        Me.lblDurata1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblDurata1, "lblDurata1")
        Me.lblDurata1.Name = "lblDurata1"
        '
        'chkCSV1
        '
        resources.ApplyResources(Me.chkCSV1, "chkCSV1")
        Me.chkCSV1.Name = "chkCSV1"
        '
        'txtNumCampioni1
        '
        resources.ApplyResources(Me.txtNumCampioni1, "txtNumCampioni1")
        Me.txtNumCampioni1.MaxValue = "10000"
        Me.txtNumCampioni1.MinValue = "1"
        Me.txtNumCampioni1.Name = "txtNumCampioni1"
        Me.txtNumCampioni1.Pattern = "^(-?[0-9]+)$"
        Me.txtNumCampioni1.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Interi
        Me.txtNumCampioni1.RegExType = Landador.RegularExpressions.RegExp.Patterns.Interi
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblDurata2)
        Me.GroupBox2.Controls.Add(Me.chkGruppo2)
        Me.GroupBox2.Controls.Add(Me.txtPeriodoCamp2)
        Me.GroupBox2.Controls.Add(Me.chkCSV2)
        Me.GroupBox2.Controls.Add(Me.txtNumCampioni2)
        Me.GroupBox2.Controls.Add(Me.chkTrigger2)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'lblDurata2
        '
        Me.lblDurata2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblDurata2, "lblDurata2")
        Me.lblDurata2.Name = "lblDurata2"
        '
        'chkGruppo2
        '
        resources.ApplyResources(Me.chkGruppo2, "chkGruppo2")
        Me.chkGruppo2.Name = "chkGruppo2"
        '
        'txtPeriodoCamp2
        '
        resources.ApplyResources(Me.txtPeriodoCamp2, "txtPeriodoCamp2")
        Me.txtPeriodoCamp2.MaxValue = "7200"
        Me.txtPeriodoCamp2.MinValue = "10"
        Me.txtPeriodoCamp2.Name = "txtPeriodoCamp2"
        Me.txtPeriodoCamp2.Pattern = "^(-?[0-9]+)$"
        Me.txtPeriodoCamp2.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Interi
        Me.txtPeriodoCamp2.RegExType = Landador.RegularExpressions.RegExp.Patterns.Interi
        '
        'chkCSV2
        '
        resources.ApplyResources(Me.chkCSV2, "chkCSV2")
        Me.chkCSV2.Name = "chkCSV2"
        '
        'txtNumCampioni2
        '
        resources.ApplyResources(Me.txtNumCampioni2, "txtNumCampioni2")
        Me.txtNumCampioni2.MaxValue = "10000"
        Me.txtNumCampioni2.MinValue = "1"
        Me.txtNumCampioni2.Name = "txtNumCampioni2"
        Me.txtNumCampioni2.Pattern = "^(-?[0-9]+)$"
        Me.txtNumCampioni2.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Interi
        Me.txtNumCampioni2.RegExType = Landador.RegularExpressions.RegExp.Patterns.Interi
        '
        'chkTrigger2
        '
        resources.ApplyResources(Me.chkTrigger2, "chkTrigger2")
        Me.chkTrigger2.Name = "chkTrigger2"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkCSV3)
        Me.GroupBox3.Controls.Add(Me.txtNumCampioni3)
        Me.GroupBox3.Controls.Add(Me.chkGruppo3)
        Me.GroupBox3.Controls.Add(Me.txtPeriodoCamp3)
        Me.GroupBox3.Controls.Add(Me.lblDurata3)
        Me.GroupBox3.Controls.Add(Me.chkTrigger3)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'chkCSV3
        '
        resources.ApplyResources(Me.chkCSV3, "chkCSV3")
        Me.chkCSV3.Name = "chkCSV3"
        '
        'txtNumCampioni3
        '
        resources.ApplyResources(Me.txtNumCampioni3, "txtNumCampioni3")
        Me.txtNumCampioni3.MaxValue = "10000"
        Me.txtNumCampioni3.MinValue = "1"
        Me.txtNumCampioni3.Name = "txtNumCampioni3"
        Me.txtNumCampioni3.Pattern = "^(-?[0-9]+)$"
        Me.txtNumCampioni3.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Interi
        Me.txtNumCampioni3.RegExType = Landador.RegularExpressions.RegExp.Patterns.Interi
        '
        'chkGruppo3
        '
        resources.ApplyResources(Me.chkGruppo3, "chkGruppo3")
        Me.chkGruppo3.Name = "chkGruppo3"
        '
        'txtPeriodoCamp3
        '
        resources.ApplyResources(Me.txtPeriodoCamp3, "txtPeriodoCamp3")
        Me.txtPeriodoCamp3.MaxValue = "7200"
        Me.txtPeriodoCamp3.MinValue = "10"
        Me.txtPeriodoCamp3.Name = "txtPeriodoCamp3"
        Me.txtPeriodoCamp3.Pattern = "^(-?[0-9]+)$"
        Me.txtPeriodoCamp3.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Interi
        Me.txtPeriodoCamp3.RegExType = Landador.RegularExpressions.RegExp.Patterns.Interi
        '
        'lblDurata3
        '
        Me.lblDurata3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblDurata3, "lblDurata3")
        Me.lblDurata3.Name = "lblDurata3"
        '
        'chkTrigger3
        '
        resources.ApplyResources(Me.chkTrigger3, "chkTrigger3")
        Me.chkTrigger3.Name = "chkTrigger3"
        '
        'GroupBox4aaa
        '
        Me.GroupBox4aaa.Controls.Add(Me.LabelEx1)
        Me.GroupBox4aaa.Controls.Add(Me.LabelEx4)
        Me.GroupBox4aaa.Controls.Add(Me.LabelEx3)
        Me.GroupBox4aaa.Controls.Add(Me.LabelEx2)
        Me.GroupBox4aaa.Controls.Add(Me.LabelEx5)
        Me.GroupBox4aaa.Controls.Add(Me.LabelEx6)
        resources.ApplyResources(Me.GroupBox4aaa, "GroupBox4aaa")
        Me.GroupBox4aaa.Name = "GroupBox4aaa"
        Me.GroupBox4aaa.TabStop = False
        '
        'LabelEx1
        '
        resources.ApplyResources(Me.LabelEx1, "LabelEx1")
        Me.LabelEx1.Name = "LabelEx1"
        '
        'LabelEx4
        '
        resources.ApplyResources(Me.LabelEx4, "LabelEx4")
        Me.LabelEx4.Name = "LabelEx4"
        '
        'LabelEx3
        '
        resources.ApplyResources(Me.LabelEx3, "LabelEx3")
        Me.LabelEx3.Name = "LabelEx3"
        '
        'LabelEx2
        '
        resources.ApplyResources(Me.LabelEx2, "LabelEx2")
        Me.LabelEx2.Name = "LabelEx2"
        '
        'LabelEx5
        '
        resources.ApplyResources(Me.LabelEx5, "LabelEx5")
        Me.LabelEx5.Name = "LabelEx5"
        '
        'LabelEx6
        '
        resources.ApplyResources(Me.LabelEx6, "LabelEx6")
        Me.LabelEx6.Name = "LabelEx6"
        '
        'tpGroup1
        '
        resources.ApplyResources(Me.tpGroup1, "tpGroup1")
        CType(Me.tpGroup1, System.Windows.Forms.Panel).BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpGroup1.Controls.Add(Me.ctlGruppo1)
        Me.tpGroup1.Name = "tpGroup1"
        Me.tpGroup1.Tag = "Guida\Telecontrollo\LogDati.htm"
        '
        'ctlGruppo1
        '
        resources.ApplyResources(Me.ctlGruppo1, "ctlGruppo1")
        Me.ctlGruppo1.Name = "ctlGruppo1"
        '
        'tpGroup2
        '
        CType(Me.tpGroup2, System.Windows.Forms.Panel).BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpGroup2.Controls.Add(Me.ctlGruppo2)
        resources.ApplyResources(Me.tpGroup2, "tpGroup2")
        Me.tpGroup2.Name = "tpGroup2"
        Me.tpGroup2.Tag = "Guida\Telecontrollo\LogDati.htm"
        '
        'ctlGruppo2
        '
        resources.ApplyResources(Me.ctlGruppo2, "ctlGruppo2")
        Me.ctlGruppo2.Name = "ctlGruppo2"
        '
        'tpGroup3
        '
        resources.ApplyResources(Me.tpGroup3, "tpGroup3")
        CType(Me.tpGroup3, System.Windows.Forms.Panel).BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpGroup3.Controls.Add(Me.ctlGruppo3)
        Me.tpGroup3.Name = "tpGroup3"
        Me.tpGroup3.Tag = "Guida\Telecontrollo\LogDati.htm"
        '
        'ctlGruppo3
        '
        resources.ApplyResources(Me.ctlGruppo3, "ctlGruppo3")
        Me.ctlGruppo3.Name = "ctlGruppo3"
        '
        'tpGroup4
        '
        resources.ApplyResources(Me.tpGroup4, "tpGroup4")
        CType(Me.tpGroup4, System.Windows.Forms.Panel).BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpGroup4.Controls.Add(Me.ctlGruppo4)
        Me.tpGroup4.Name = "tpGroup4"
        Me.tpGroup4.Tag = "Guida\Telecontrollo\LogDati.htm"
        '
        'ctlGruppo4
        '
        resources.ApplyResources(Me.ctlGruppo4, "ctlGruppo4")
        Me.ctlGruppo4.Name = "ctlGruppo4"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnHelp)
        Me.Panel1.Controls.Add(Me.lblNomeModulo)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnApplica)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'lblNomeModulo
        '
        resources.ApplyResources(Me.lblNomeModulo, "lblNomeModulo")
        Me.lblNomeModulo.Name = "lblNomeModulo"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'frmVariabiliLog
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVariabiliLog"
        Me.ShowInTaskbar = False
        Me.tc.ResumeLayout(False)
        Me.tpTrend.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4aaa.ResumeLayout(False)
        Me.tpGroup1.ResumeLayout(False)
        Me.tpGroup2.ResumeLayout(False)
        Me.tpGroup3.ResumeLayout(False)
        Me.tpGroup4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class

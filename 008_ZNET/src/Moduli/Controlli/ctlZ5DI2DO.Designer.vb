Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ5DI2DO
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ5DI2DO))
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnLeggiConfig = New System.Windows.Forms.Button()
        Me.btnInviaConfig = New System.Windows.Forms.Button()
        Me.gbImpostazioni = New System.Windows.Forms.GroupBox()
        Me.gbDO = New System.Windows.Forms.GroupBox()
        Me.lblFailValue2 = New System.Windows.Forms.Label()
        Me.cmbFailValue2 = New System.Windows.Forms.ComboBox()
        Me.lblFailValue1 = New System.Windows.Forms.Label()
        Me.cmbFailValue1 = New System.Windows.Forms.ComboBox()
        Me.lblDoutFailMode = New System.Windows.Forms.Label()
        Me.chkDoutFailMode = New System.Windows.Forms.CheckBox()
        Me.lblFailTimeout = New System.Windows.Forms.Label()
        Me.txtFailTimeout = New System.Windows.Forms.NumericUpDown()
        Me.gbDI = New System.Windows.Forms.GroupBox()
        Me.lblCounterMode4 = New System.Windows.Forms.Label()
        Me.cmbCounterMode4 = New System.Windows.Forms.ComboBox()
        Me.lblCounterMode3 = New System.Windows.Forms.Label()
        Me.cmbCounterMode3 = New System.Windows.Forms.ComboBox()
        Me.lblCounterMode2 = New System.Windows.Forms.Label()
        Me.cmbCounterMode2 = New System.Windows.Forms.ComboBox()
        Me.lblCounterMode1 = New System.Windows.Forms.Label()
        Me.cmbCounterMode1 = New System.Windows.Forms.ComboBox()
        Me.lblCounterMode0 = New System.Windows.Forms.Label()
        Me.cmbCounterMode0 = New System.Windows.Forms.ComboBox()
        Me.txtFilterDI2 = New System.Windows.Forms.Label()
        Me.lblFilterDIUdm2 = New System.Windows.Forms.Label()
        Me.lblFilterDI2 = New System.Windows.Forms.Label()
        Me.lblFilterDIUdm = New System.Windows.Forms.Label()
        Me.lblFilterDI = New System.Windows.Forms.Label()
        Me.txtFilterDI = New System.Windows.Forms.NumericUpDown()
        Me.lblTipoIngressoDI = New System.Windows.Forms.Label()
        Me.cmbTypeDI = New System.Windows.Forms.ComboBox()
        Me.gbCommunicationPort = New System.Windows.Forms.GroupBox()
        Me.cmbStopBit = New System.Windows.Forms.ComboBox()
        Me.lblStopBit = New System.Windows.Forms.Label()
        Me.grpParity = New System.Windows.Forms.GroupBox()
        Me.rbDispari = New System.Windows.Forms.RadioButton()
        Me.rbPari = New System.Windows.Forms.RadioButton()
        Me.rbNessuna = New System.Windows.Forms.RadioButton()
        Me.txtIndirizzoLetto = New System.Windows.Forms.NumericUpDown()
        Me.lblIndirizzo = New System.Windows.Forms.Label()
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox()
        Me.lblBaudrate = New System.Windows.Forms.Label()
        Me.gbVersionFW_HW = New System.Windows.Forms.GroupBox()
        Me.lblVerFW = New System.Windows.Forms.Label()
        Me.lblVerHW = New System.Windows.Forms.Label()
        Me.lblVerFWlbl = New System.Windows.Forms.Label()
        Me.lblVerHWlbl = New System.Windows.Forms.Label()
        Me.gbImpostazioni.SuspendLayout()
        Me.gbDO.SuspendLayout()
        CType(Me.txtFailTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDI.SuspendLayout()
        CType(Me.txtFilterDI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCommunicationPort.SuspendLayout()
        Me.grpParity.SuspendLayout()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbVersionFW_HW.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnReset
        '
        resources.ApplyResources(Me.btnReset, "btnReset")
        Me.btnReset.Name = "btnReset"
        '
        'btnLeggiConfig
        '
        Me.btnLeggiConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnLeggiConfig, "btnLeggiConfig")
        Me.btnLeggiConfig.Name = "btnLeggiConfig"
        '
        'btnInviaConfig
        '
        Me.btnInviaConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnInviaConfig, "btnInviaConfig")
        Me.btnInviaConfig.Name = "btnInviaConfig"
        '
        'gbImpostazioni
        '
        Me.gbImpostazioni.Controls.Add(Me.gbDO)
        Me.gbImpostazioni.Controls.Add(Me.gbDI)
        Me.gbImpostazioni.Controls.Add(Me.gbCommunicationPort)
        resources.ApplyResources(Me.gbImpostazioni, "gbImpostazioni")
        Me.gbImpostazioni.Name = "gbImpostazioni"
        Me.gbImpostazioni.TabStop = False
        '
        'gbDO
        '
        Me.gbDO.Controls.Add(Me.lblFailValue2)
        Me.gbDO.Controls.Add(Me.cmbFailValue2)
        Me.gbDO.Controls.Add(Me.lblFailValue1)
        Me.gbDO.Controls.Add(Me.cmbFailValue1)
        Me.gbDO.Controls.Add(Me.lblDoutFailMode)
        Me.gbDO.Controls.Add(Me.chkDoutFailMode)
        Me.gbDO.Controls.Add(Me.lblFailTimeout)
        Me.gbDO.Controls.Add(Me.txtFailTimeout)
        resources.ApplyResources(Me.gbDO, "gbDO")
        Me.gbDO.Name = "gbDO"
        Me.gbDO.TabStop = False
        '
        'lblFailValue2
        '
        resources.ApplyResources(Me.lblFailValue2, "lblFailValue2")
        Me.lblFailValue2.Name = "lblFailValue2"
        '
        'cmbFailValue2
        '
        resources.ApplyResources(Me.cmbFailValue2, "cmbFailValue2")
        Me.cmbFailValue2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFailValue2.Name = "cmbFailValue2"
        '
        'lblFailValue1
        '
        resources.ApplyResources(Me.lblFailValue1, "lblFailValue1")
        Me.lblFailValue1.Name = "lblFailValue1"
        '
        'cmbFailValue1
        '
        resources.ApplyResources(Me.cmbFailValue1, "cmbFailValue1")
        Me.cmbFailValue1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFailValue1.Name = "cmbFailValue1"
        '
        'lblDoutFailMode
        '
        resources.ApplyResources(Me.lblDoutFailMode, "lblDoutFailMode")
        Me.lblDoutFailMode.Name = "lblDoutFailMode"
        '
        'chkDoutFailMode
        '
        resources.ApplyResources(Me.chkDoutFailMode, "chkDoutFailMode")
        Me.chkDoutFailMode.Name = "chkDoutFailMode"
        Me.chkDoutFailMode.UseVisualStyleBackColor = True
        '
        'lblFailTimeout
        '
        resources.ApplyResources(Me.lblFailTimeout, "lblFailTimeout")
        Me.lblFailTimeout.Name = "lblFailTimeout"
        '
        'txtFailTimeout
        '
        resources.ApplyResources(Me.txtFailTimeout, "txtFailTimeout")
        Me.txtFailTimeout.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtFailTimeout.Name = "txtFailTimeout"
        '
        'gbDI
        '
        Me.gbDI.Controls.Add(Me.lblCounterMode4)
        Me.gbDI.Controls.Add(Me.cmbCounterMode4)
        Me.gbDI.Controls.Add(Me.lblCounterMode3)
        Me.gbDI.Controls.Add(Me.cmbCounterMode3)
        Me.gbDI.Controls.Add(Me.lblCounterMode2)
        Me.gbDI.Controls.Add(Me.cmbCounterMode2)
        Me.gbDI.Controls.Add(Me.lblCounterMode1)
        Me.gbDI.Controls.Add(Me.cmbCounterMode1)
        Me.gbDI.Controls.Add(Me.lblCounterMode0)
        Me.gbDI.Controls.Add(Me.cmbCounterMode0)
        Me.gbDI.Controls.Add(Me.txtFilterDI2)
        Me.gbDI.Controls.Add(Me.lblFilterDIUdm2)
        Me.gbDI.Controls.Add(Me.lblFilterDI2)
        Me.gbDI.Controls.Add(Me.lblFilterDIUdm)
        Me.gbDI.Controls.Add(Me.lblFilterDI)
        Me.gbDI.Controls.Add(Me.txtFilterDI)
        Me.gbDI.Controls.Add(Me.lblTipoIngressoDI)
        Me.gbDI.Controls.Add(Me.cmbTypeDI)
        resources.ApplyResources(Me.gbDI, "gbDI")
        Me.gbDI.Name = "gbDI"
        Me.gbDI.TabStop = False
        '
        'lblCounterMode4
        '
        resources.ApplyResources(Me.lblCounterMode4, "lblCounterMode4")
        Me.lblCounterMode4.Name = "lblCounterMode4"
        '
        'cmbCounterMode4
        '
        resources.ApplyResources(Me.cmbCounterMode4, "cmbCounterMode4")
        Me.cmbCounterMode4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCounterMode4.Name = "cmbCounterMode4"
        '
        'lblCounterMode3
        '
        resources.ApplyResources(Me.lblCounterMode3, "lblCounterMode3")
        Me.lblCounterMode3.Name = "lblCounterMode3"
        '
        'cmbCounterMode3
        '
        resources.ApplyResources(Me.cmbCounterMode3, "cmbCounterMode3")
        Me.cmbCounterMode3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCounterMode3.Name = "cmbCounterMode3"
        '
        'lblCounterMode2
        '
        resources.ApplyResources(Me.lblCounterMode2, "lblCounterMode2")
        Me.lblCounterMode2.Name = "lblCounterMode2"
        '
        'cmbCounterMode2
        '
        resources.ApplyResources(Me.cmbCounterMode2, "cmbCounterMode2")
        Me.cmbCounterMode2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCounterMode2.Name = "cmbCounterMode2"
        '
        'lblCounterMode1
        '
        resources.ApplyResources(Me.lblCounterMode1, "lblCounterMode1")
        Me.lblCounterMode1.Name = "lblCounterMode1"
        '
        'cmbCounterMode1
        '
        resources.ApplyResources(Me.cmbCounterMode1, "cmbCounterMode1")
        Me.cmbCounterMode1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCounterMode1.Name = "cmbCounterMode1"
        '
        'lblCounterMode0
        '
        resources.ApplyResources(Me.lblCounterMode0, "lblCounterMode0")
        Me.lblCounterMode0.Name = "lblCounterMode0"
        '
        'cmbCounterMode0
        '
        resources.ApplyResources(Me.cmbCounterMode0, "cmbCounterMode0")
        Me.cmbCounterMode0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCounterMode0.Name = "cmbCounterMode0"
        '
        'txtFilterDI2
        '
        Me.txtFilterDI2.BackColor = System.Drawing.SystemColors.Window
        Me.txtFilterDI2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txtFilterDI2, "txtFilterDI2")
        Me.txtFilterDI2.Name = "txtFilterDI2"
        '
        'lblFilterDIUdm2
        '
        resources.ApplyResources(Me.lblFilterDIUdm2, "lblFilterDIUdm2")
        Me.lblFilterDIUdm2.Name = "lblFilterDIUdm2"
        '
        'lblFilterDI2
        '
        resources.ApplyResources(Me.lblFilterDI2, "lblFilterDI2")
        Me.lblFilterDI2.Name = "lblFilterDI2"
        '
        'lblFilterDIUdm
        '
        resources.ApplyResources(Me.lblFilterDIUdm, "lblFilterDIUdm")
        Me.lblFilterDIUdm.Name = "lblFilterDIUdm"
        '
        'lblFilterDI
        '
        resources.ApplyResources(Me.lblFilterDI, "lblFilterDI")
        Me.lblFilterDI.Name = "lblFilterDI"
        '
        'txtFilterDI
        '
        resources.ApplyResources(Me.txtFilterDI, "txtFilterDI")
        Me.txtFilterDI.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.txtFilterDI.Name = "txtFilterDI"
        '
        'lblTipoIngressoDI
        '
        resources.ApplyResources(Me.lblTipoIngressoDI, "lblTipoIngressoDI")
        Me.lblTipoIngressoDI.Name = "lblTipoIngressoDI"
        '
        'cmbTypeDI
        '
        Me.cmbTypeDI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTypeDI, "cmbTypeDI")
        Me.cmbTypeDI.Name = "cmbTypeDI"
        '
        'gbCommunicationPort
        '
        Me.gbCommunicationPort.Controls.Add(Me.cmbStopBit)
        Me.gbCommunicationPort.Controls.Add(Me.lblStopBit)
        Me.gbCommunicationPort.Controls.Add(Me.grpParity)
        Me.gbCommunicationPort.Controls.Add(Me.txtIndirizzoLetto)
        Me.gbCommunicationPort.Controls.Add(Me.lblIndirizzo)
        Me.gbCommunicationPort.Controls.Add(Me.cmbBaudRate)
        Me.gbCommunicationPort.Controls.Add(Me.lblBaudrate)
        resources.ApplyResources(Me.gbCommunicationPort, "gbCommunicationPort")
        Me.gbCommunicationPort.Name = "gbCommunicationPort"
        Me.gbCommunicationPort.TabStop = False
        '
        'cmbStopBit
        '
        Me.cmbStopBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbStopBit, "cmbStopBit")
        Me.cmbStopBit.Name = "cmbStopBit"
        '
        'lblStopBit
        '
        resources.ApplyResources(Me.lblStopBit, "lblStopBit")
        Me.lblStopBit.Name = "lblStopBit"
        '
        'grpParity
        '
        Me.grpParity.Controls.Add(Me.rbDispari)
        Me.grpParity.Controls.Add(Me.rbPari)
        Me.grpParity.Controls.Add(Me.rbNessuna)
        resources.ApplyResources(Me.grpParity, "grpParity")
        Me.grpParity.Name = "grpParity"
        Me.grpParity.TabStop = False
        '
        'rbDispari
        '
        resources.ApplyResources(Me.rbDispari, "rbDispari")
        Me.rbDispari.Name = "rbDispari"
        '
        'rbPari
        '
        resources.ApplyResources(Me.rbPari, "rbPari")
        Me.rbPari.Name = "rbPari"
        '
        'rbNessuna
        '
        resources.ApplyResources(Me.rbNessuna, "rbNessuna")
        Me.rbNessuna.Name = "rbNessuna"
        '
        'txtIndirizzoLetto
        '
        resources.ApplyResources(Me.txtIndirizzoLetto, "txtIndirizzoLetto")
        Me.txtIndirizzoLetto.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzoLetto.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoLetto.Name = "txtIndirizzoLetto"
        Me.txtIndirizzoLetto.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblIndirizzo
        '
        resources.ApplyResources(Me.lblIndirizzo, "lblIndirizzo")
        Me.lblIndirizzo.Name = "lblIndirizzo"
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudRate, "cmbBaudRate")
        Me.cmbBaudRate.Name = "cmbBaudRate"
        '
        'lblBaudrate
        '
        resources.ApplyResources(Me.lblBaudrate, "lblBaudrate")
        Me.lblBaudrate.Name = "lblBaudrate"
        '
        'gbVersionFW_HW
        '
        Me.gbVersionFW_HW.Controls.Add(Me.lblVerFW)
        Me.gbVersionFW_HW.Controls.Add(Me.lblVerHW)
        Me.gbVersionFW_HW.Controls.Add(Me.lblVerFWlbl)
        Me.gbVersionFW_HW.Controls.Add(Me.lblVerHWlbl)
        resources.ApplyResources(Me.gbVersionFW_HW, "gbVersionFW_HW")
        Me.gbVersionFW_HW.Name = "gbVersionFW_HW"
        Me.gbVersionFW_HW.TabStop = False
        '
        'lblVerFW
        '
        Me.lblVerFW.BackColor = System.Drawing.SystemColors.Window
        Me.lblVerFW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblVerFW, "lblVerFW")
        Me.lblVerFW.Name = "lblVerFW"
        '
        'lblVerHW
        '
        Me.lblVerHW.BackColor = System.Drawing.SystemColors.Window
        Me.lblVerHW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblVerHW, "lblVerHW")
        Me.lblVerHW.Name = "lblVerHW"
        '
        'lblVerFWlbl
        '
        resources.ApplyResources(Me.lblVerFWlbl, "lblVerFWlbl")
        Me.lblVerFWlbl.Name = "lblVerFWlbl"
        '
        'lblVerHWlbl
        '
        resources.ApplyResources(Me.lblVerHWlbl, "lblVerHWlbl")
        Me.lblVerHWlbl.Name = "lblVerHWlbl"
        '
        'ctlZ5DI2DO
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbVersionFW_HW)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.gbImpostazioni)
        Me.Name = "ctlZ5DI2DO"
        Me.gbImpostazioni.ResumeLayout(False)
        Me.gbDO.ResumeLayout(False)
        CType(Me.txtFailTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDI.ResumeLayout(False)
        CType(Me.txtFilterDI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCommunicationPort.ResumeLayout(False)
        Me.grpParity.ResumeLayout(False)
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbVersionFW_HW.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents btnReset As System.Windows.Forms.Button
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents gbImpostazioni As System.Windows.Forms.GroupBox
    Friend WithEvents gbCommunicationPort As System.Windows.Forms.GroupBox
    Friend WithEvents grpParity As System.Windows.Forms.GroupBox
    Friend WithEvents rbDispari As System.Windows.Forms.RadioButton
    Friend WithEvents rbPari As System.Windows.Forms.RadioButton
    Friend WithEvents rbNessuna As System.Windows.Forms.RadioButton
    Protected WithEvents txtIndirizzoLetto As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblIndirizzo As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblBaudrate As System.Windows.Forms.Label
    Friend WithEvents gbDI As System.Windows.Forms.GroupBox
    Friend WithEvents lblTipoIngressoDI As System.Windows.Forms.Label
    Friend WithEvents cmbTypeDI As System.Windows.Forms.ComboBox
    Protected WithEvents txtFilterDI As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFilterDI As System.Windows.Forms.Label
    Friend WithEvents gbDO As System.Windows.Forms.GroupBox
    Friend WithEvents lblFailTimeout As System.Windows.Forms.Label
    Protected WithEvents txtFailTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDoutFailMode As System.Windows.Forms.Label
    Friend WithEvents chkDoutFailMode As System.Windows.Forms.CheckBox
    Friend WithEvents lblFailValue2 As System.Windows.Forms.Label
    Friend WithEvents cmbFailValue2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblFailValue1 As System.Windows.Forms.Label
    Friend WithEvents cmbFailValue1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStopBit As System.Windows.Forms.ComboBox
    Friend WithEvents lblStopBit As System.Windows.Forms.Label
    Friend WithEvents gbVersionFW_HW As System.Windows.Forms.GroupBox
    Friend WithEvents lblVerFW As System.Windows.Forms.Label
    Friend WithEvents lblVerHW As System.Windows.Forms.Label
    Friend WithEvents lblVerFWlbl As System.Windows.Forms.Label
    Friend WithEvents lblVerHWlbl As System.Windows.Forms.Label
    Friend WithEvents lblFilterDIUdm As System.Windows.Forms.Label
    Friend WithEvents txtFilterDI2 As System.Windows.Forms.Label
    Friend WithEvents lblFilterDIUdm2 As System.Windows.Forms.Label
    Friend WithEvents lblFilterDI2 As System.Windows.Forms.Label
    Friend WithEvents lblCounterMode0 As System.Windows.Forms.Label
    Friend WithEvents cmbCounterMode0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblCounterMode4 As System.Windows.Forms.Label
    Friend WithEvents cmbCounterMode4 As System.Windows.Forms.ComboBox
    Friend WithEvents lblCounterMode3 As System.Windows.Forms.Label
    Friend WithEvents cmbCounterMode3 As System.Windows.Forms.ComboBox
    Friend WithEvents lblCounterMode2 As System.Windows.Forms.Label
    Friend WithEvents cmbCounterMode2 As System.Windows.Forms.ComboBox
    Friend WithEvents lblCounterMode1 As System.Windows.Forms.Label
    Friend WithEvents cmbCounterMode1 As System.Windows.Forms.ComboBox
End Class
End Namespace

Partial Class frmS401Letture
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmS401Letture))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.txtNome = New Landador.Controlli.RegExTextBox2()
        Me.txtUdm = New Landador.Controlli.RegExTextBox2()
        Me.LabelEx1 = New Landador.Controlli.LabelEx()
        Me.LabelEx2 = New Landador.Controlli.LabelEx()
        Me.LabelEx3 = New Landador.Controlli.LabelEx()
        Me.LabelEx4 = New Landador.Controlli.LabelEx()
        Me.LabelEx8 = New Landador.Controlli.LabelEx()
        Me.LabelEx9 = New Landador.Controlli.LabelEx()
        Me.btnSelezionaVariabile = New System.Windows.Forms.Button()
        Me.lbllblModuleNumber = New Landador.Controlli.LabelEx()
        Me.lblModuleNumber = New System.Windows.Forms.Label()
        Me.lbllblVariableNumber = New Landador.Controlli.LabelEx()
        Me.lblVariableNumber = New System.Windows.Forms.Label()
        Me.gbVariabile = New System.Windows.Forms.GroupBox()
        Me.chkLettInterna = New System.Windows.Forms.CheckBox()
        Me.lblRegAddress4XXXX = New System.Windows.Forms.Label()
        Me.gbOrdinamento = New System.Windows.Forms.GroupBox()
        Me.rbLSW = New System.Windows.Forms.RadioButton()
        Me.rbMSW = New System.Windows.Forms.RadioButton()
        Me.cmbRegisterType = New System.Windows.Forms.ComboBox()
        Me.txtIndirizzo = New System.Windows.Forms.NumericUpDown()
        Me.txtIndirizzoSlave = New System.Windows.Forms.NumericUpDown()
        Me.lblDataTypeBoolean = New System.Windows.Forms.Label()
        Me.cmbDataType = New System.Windows.Forms.ComboBox()
        Me.gbCifre = New System.Windows.Forms.GroupBox()
        Me.chkAverageEnabled = New System.Windows.Forms.CheckBox()
        Me.chkViewEnabled = New System.Windows.Forms.CheckBox()
        Me.LabelEx5 = New Landador.Controlli.LabelEx()
        Me.cmbCifreDecimali = New System.Windows.Forms.ComboBox()
        Me.gbScalamento = New System.Windows.Forms.GroupBox()
        Me.LabelEx7 = New Landador.Controlli.LabelEx()
        Me.LabelEx6 = New Landador.Controlli.LabelEx()
        Me.pnlOffset = New System.Windows.Forms.Panel()
        Me.rbIsOffsetTypeInt32 = New System.Windows.Forms.RadioButton()
        Me.rbIsOffsetTypeFloat = New System.Windows.Forms.RadioButton()
        Me.txtOffset = New C1.Win.C1Input.C1NumericEdit()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rbIsScaleTypeInt32 = New System.Windows.Forms.RadioButton()
        Me.rbIsScaleTypeFloat = New System.Windows.Forms.RadioButton()
        Me.txtScale = New C1.Win.C1Input.C1NumericEdit()
        Me.btnSpecialChar = New System.Windows.Forms.Button()
        Me.mDS = New ZNET.dsS401()
        Me.RecordSelector = New ZNET.Controlli.RecordSelector()
        Me.chkS401_Avanzato = New System.Windows.Forms.CheckBox()
        Me.gbVariabile.SuspendLayout()
        Me.gbOrdinamento.SuspendLayout()
        CType(Me.txtIndirizzo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzoSlave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCifre.SuspendLayout()
        Me.gbScalamento.SuspendLayout()
        Me.pnlOffset.SuspendLayout()
        CType(Me.txtOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.txtScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.mDS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'txtNome
        '
        resources.ApplyResources(Me.txtNome, "txtNome")
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Pattern = "^([\x20-\x7E]{1,8})$"
        '
        'txtUdm
        '
        resources.ApplyResources(Me.txtUdm, "txtUdm")
        Me.txtUdm.Name = "txtUdm"
        Me.txtUdm.Pattern = "^([ '()_%/a-zA-Z\xB2\xB3\u00BA\u03B1\u00DF\u0393\u03C0\u03A3\u03C3\u00B5\u03C4\u03A6\u0398\" & _
            "u03A9\u03B4\u221E\u03C6\u03B5]{0,5})$"
        '
        'LabelEx1
        '
        resources.ApplyResources(Me.LabelEx1, "LabelEx1")
        Me.LabelEx1.Name = "LabelEx1"
        '
        'LabelEx2
        '
        resources.ApplyResources(Me.LabelEx2, "LabelEx2")
        Me.LabelEx2.Name = "LabelEx2"
        '
        'LabelEx3
        '
        resources.ApplyResources(Me.LabelEx3, "LabelEx3")
        Me.LabelEx3.Name = "LabelEx3"
        '
        'LabelEx4
        '
        resources.ApplyResources(Me.LabelEx4, "LabelEx4")
        Me.LabelEx4.Name = "LabelEx4"
        '
        'LabelEx8
        '
        resources.ApplyResources(Me.LabelEx8, "LabelEx8")
        Me.LabelEx8.Name = "LabelEx8"
        '
        'LabelEx9
        '
        resources.ApplyResources(Me.LabelEx9, "LabelEx9")
        Me.LabelEx9.Name = "LabelEx9"
        '
        'btnSelezionaVariabile
        '
        Me.btnSelezionaVariabile.BackColor = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.btnSelezionaVariabile, "btnSelezionaVariabile")
        Me.btnSelezionaVariabile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelezionaVariabile.Name = "btnSelezionaVariabile"
        Me.btnSelezionaVariabile.UseVisualStyleBackColor = False
        '
        'lbllblModuleNumber
        '
        resources.ApplyResources(Me.lbllblModuleNumber, "lbllblModuleNumber")
        Me.lbllblModuleNumber.Name = "lbllblModuleNumber"
        '
        'lblModuleNumber
        '
        Me.lblModuleNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblModuleNumber, "lblModuleNumber")
        Me.lblModuleNumber.Name = "lblModuleNumber"
        '
        'lbllblVariableNumber
        '
        resources.ApplyResources(Me.lbllblVariableNumber, "lbllblVariableNumber")
        Me.lbllblVariableNumber.Name = "lbllblVariableNumber"
        '
        'lblVariableNumber
        '
        Me.lblVariableNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblVariableNumber, "lblVariableNumber")
        Me.lblVariableNumber.Name = "lblVariableNumber"
        '
        'gbVariabile
        '
        resources.ApplyResources(Me.gbVariabile, "gbVariabile")
        Me.gbVariabile.Controls.Add(Me.chkLettInterna)
        Me.gbVariabile.Controls.Add(Me.lblRegAddress4XXXX)
        Me.gbVariabile.Controls.Add(Me.gbOrdinamento)
        Me.gbVariabile.Controls.Add(Me.cmbRegisterType)
        Me.gbVariabile.Controls.Add(Me.txtIndirizzo)
        Me.gbVariabile.Controls.Add(Me.txtIndirizzoSlave)
        Me.gbVariabile.Controls.Add(Me.LabelEx8)
        Me.gbVariabile.Controls.Add(Me.LabelEx9)
        Me.gbVariabile.Controls.Add(Me.btnSelezionaVariabile)
        Me.gbVariabile.Controls.Add(Me.lbllblModuleNumber)
        Me.gbVariabile.Controls.Add(Me.lblModuleNumber)
        Me.gbVariabile.Controls.Add(Me.lbllblVariableNumber)
        Me.gbVariabile.Controls.Add(Me.lblVariableNumber)
        Me.gbVariabile.Controls.Add(Me.LabelEx3)
        Me.gbVariabile.Controls.Add(Me.LabelEx4)
        Me.gbVariabile.Controls.Add(Me.lblDataTypeBoolean)
        Me.gbVariabile.Controls.Add(Me.cmbDataType)
        Me.gbVariabile.Name = "gbVariabile"
        Me.gbVariabile.TabStop = False
        '
        'chkLettInterna
        '
        resources.ApplyResources(Me.chkLettInterna, "chkLettInterna")
        Me.chkLettInterna.Name = "chkLettInterna"
        Me.chkLettInterna.UseVisualStyleBackColor = True
        '
        'lblRegAddress4XXXX
        '
        Me.lblRegAddress4XXXX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblRegAddress4XXXX, "lblRegAddress4XXXX")
        Me.lblRegAddress4XXXX.Name = "lblRegAddress4XXXX"
        '
        'gbOrdinamento
        '
        Me.gbOrdinamento.Controls.Add(Me.rbLSW)
        Me.gbOrdinamento.Controls.Add(Me.rbMSW)
        resources.ApplyResources(Me.gbOrdinamento, "gbOrdinamento")
        Me.gbOrdinamento.Name = "gbOrdinamento"
        Me.gbOrdinamento.TabStop = False
        '
        'rbLSW
        '
        resources.ApplyResources(Me.rbLSW, "rbLSW")
        Me.rbLSW.Name = "rbLSW"
        Me.rbLSW.TabStop = True
        Me.rbLSW.UseVisualStyleBackColor = True
        '
        'rbMSW
        '
        resources.ApplyResources(Me.rbMSW, "rbMSW")
        Me.rbMSW.Name = "rbMSW"
        Me.rbMSW.TabStop = True
        Me.rbMSW.UseVisualStyleBackColor = True
        '
        'cmbRegisterType
        '
        Me.cmbRegisterType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegisterType.FormattingEnabled = True
        resources.ApplyResources(Me.cmbRegisterType, "cmbRegisterType")
        Me.cmbRegisterType.Name = "cmbRegisterType"
        '
        'txtIndirizzo
        '
        resources.ApplyResources(Me.txtIndirizzo, "txtIndirizzo")
        Me.txtIndirizzo.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtIndirizzo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtIndirizzoSlave
        '
        resources.ApplyResources(Me.txtIndirizzoSlave, "txtIndirizzoSlave")
        Me.txtIndirizzoSlave.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzoSlave.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoSlave.Name = "txtIndirizzoSlave"
        Me.txtIndirizzoSlave.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblDataTypeBoolean
        '
        Me.lblDataTypeBoolean.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblDataTypeBoolean, "lblDataTypeBoolean")
        Me.lblDataTypeBoolean.Name = "lblDataTypeBoolean"
        '
        'cmbDataType
        '
        Me.cmbDataType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDataType.FormattingEnabled = True
        resources.ApplyResources(Me.cmbDataType, "cmbDataType")
        Me.cmbDataType.Name = "cmbDataType"
        '
        'gbCifre
        '
        Me.gbCifre.Controls.Add(Me.chkAverageEnabled)
        Me.gbCifre.Controls.Add(Me.chkViewEnabled)
        Me.gbCifre.Controls.Add(Me.LabelEx5)
        Me.gbCifre.Controls.Add(Me.cmbCifreDecimali)
        resources.ApplyResources(Me.gbCifre, "gbCifre")
        Me.gbCifre.Name = "gbCifre"
        Me.gbCifre.TabStop = False
        '
        'chkAverageEnabled
        '
        resources.ApplyResources(Me.chkAverageEnabled, "chkAverageEnabled")
        Me.chkAverageEnabled.Name = "chkAverageEnabled"
        Me.chkAverageEnabled.UseVisualStyleBackColor = True
        '
        'chkViewEnabled
        '
        resources.ApplyResources(Me.chkViewEnabled, "chkViewEnabled")
        Me.chkViewEnabled.Name = "chkViewEnabled"
        Me.chkViewEnabled.UseVisualStyleBackColor = True
        '
        'LabelEx5
        '
        resources.ApplyResources(Me.LabelEx5, "LabelEx5")
        Me.LabelEx5.Name = "LabelEx5"
        '
        'cmbCifreDecimali
        '
        Me.cmbCifreDecimali.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbCifreDecimali, "cmbCifreDecimali")
        Me.cmbCifreDecimali.FormattingEnabled = True
        Me.cmbCifreDecimali.Name = "cmbCifreDecimali"
        '
        'gbScalamento
        '
        resources.ApplyResources(Me.gbScalamento, "gbScalamento")
        Me.gbScalamento.Controls.Add(Me.LabelEx7)
        Me.gbScalamento.Controls.Add(Me.LabelEx6)
        Me.gbScalamento.Controls.Add(Me.pnlOffset)
        Me.gbScalamento.Controls.Add(Me.txtOffset)
        Me.gbScalamento.Controls.Add(Me.Panel1)
        Me.gbScalamento.Controls.Add(Me.txtScale)
        Me.gbScalamento.Name = "gbScalamento"
        Me.gbScalamento.TabStop = False
        '
        'LabelEx7
        '
        resources.ApplyResources(Me.LabelEx7, "LabelEx7")
        Me.LabelEx7.Name = "LabelEx7"
        '
        'LabelEx6
        '
        resources.ApplyResources(Me.LabelEx6, "LabelEx6")
        Me.LabelEx6.Name = "LabelEx6"
        '
        'pnlOffset
        '
        Me.pnlOffset.Controls.Add(Me.rbIsOffsetTypeInt32)
        Me.pnlOffset.Controls.Add(Me.rbIsOffsetTypeFloat)
        resources.ApplyResources(Me.pnlOffset, "pnlOffset")
        Me.pnlOffset.Name = "pnlOffset"
        '
        'rbIsOffsetTypeInt32
        '
        resources.ApplyResources(Me.rbIsOffsetTypeInt32, "rbIsOffsetTypeInt32")
        Me.rbIsOffsetTypeInt32.Checked = True
        Me.rbIsOffsetTypeInt32.Name = "rbIsOffsetTypeInt32"
        Me.rbIsOffsetTypeInt32.TabStop = True
        Me.rbIsOffsetTypeInt32.UseVisualStyleBackColor = True
        '
        'rbIsOffsetTypeFloat
        '
        resources.ApplyResources(Me.rbIsOffsetTypeFloat, "rbIsOffsetTypeFloat")
        Me.rbIsOffsetTypeFloat.Name = "rbIsOffsetTypeFloat"
        Me.rbIsOffsetTypeFloat.TabStop = True
        Me.rbIsOffsetTypeFloat.UseVisualStyleBackColor = True
        '
        'txtOffset
        '
        resources.ApplyResources(Me.txtOffset, "txtOffset")
        Me.txtOffset.DropDownFormClassName = "ZNET.KeyPadDropDown"
        Me.txtOffset.Name = "txtOffset"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbIsScaleTypeInt32)
        Me.Panel1.Controls.Add(Me.rbIsScaleTypeFloat)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'rbIsScaleTypeInt32
        '
        resources.ApplyResources(Me.rbIsScaleTypeInt32, "rbIsScaleTypeInt32")
        Me.rbIsScaleTypeInt32.Checked = True
        Me.rbIsScaleTypeInt32.Name = "rbIsScaleTypeInt32"
        Me.rbIsScaleTypeInt32.TabStop = True
        Me.rbIsScaleTypeInt32.UseVisualStyleBackColor = True
        '
        'rbIsScaleTypeFloat
        '
        resources.ApplyResources(Me.rbIsScaleTypeFloat, "rbIsScaleTypeFloat")
        Me.rbIsScaleTypeFloat.Name = "rbIsScaleTypeFloat"
        Me.rbIsScaleTypeFloat.TabStop = True
        Me.rbIsScaleTypeFloat.UseVisualStyleBackColor = True
        '
        'txtScale
        '
        resources.ApplyResources(Me.txtScale, "txtScale")
        Me.txtScale.DropDownFormClassName = "ZNET.KeyPadDropDown"
        Me.txtScale.Name = "txtScale"
        '
        'btnSpecialChar
        '
        resources.ApplyResources(Me.btnSpecialChar, "btnSpecialChar")
        Me.btnSpecialChar.BackColor = System.Drawing.SystemColors.Control
        Me.btnSpecialChar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSpecialChar.Name = "btnSpecialChar"
        Me.btnSpecialChar.UseVisualStyleBackColor = False
        '
        'mDS
        '
        Me.mDS.DataSetName = "dsS401"
        Me.mDS.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RecordSelector
        '
        resources.ApplyResources(Me.RecordSelector, "RecordSelector")
        Me.RecordSelector.Name = "RecordSelector"
        Me.RecordSelector.ShowRefreshButton = False
        Me.RecordSelector.TipoImmagini = ZNET.Controlli.RecordSelector.ImageType.Color
        '
        'chkS401_Avanzato
        '
        resources.ApplyResources(Me.chkS401_Avanzato, "chkS401_Avanzato")
        Me.chkS401_Avanzato.Checked = True
        Me.chkS401_Avanzato.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkS401_Avanzato.Name = "chkS401_Avanzato"
        Me.chkS401_Avanzato.UseVisualStyleBackColor = True
        '
        'frmS401Letture
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.chkS401_Avanzato)
        Me.Controls.Add(Me.gbCifre)
        Me.Controls.Add(Me.btnSpecialChar)
        Me.Controls.Add(Me.gbScalamento)
        Me.Controls.Add(Me.gbVariabile)
        Me.Controls.Add(Me.txtUdm)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.LabelEx2)
        Me.Controls.Add(Me.LabelEx1)
        Me.Controls.Add(Me.RecordSelector)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmS401Letture"
        Me.ShowInTaskbar = False
        Me.gbVariabile.ResumeLayout(False)
        Me.gbVariabile.PerformLayout()
        Me.gbOrdinamento.ResumeLayout(False)
        Me.gbOrdinamento.PerformLayout()
        CType(Me.txtIndirizzo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzoSlave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCifre.ResumeLayout(False)
        Me.gbCifre.PerformLayout()
        Me.gbScalamento.ResumeLayout(False)
        Me.pnlOffset.ResumeLayout(False)
        Me.pnlOffset.PerformLayout()
        CType(Me.txtOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.txtScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mDS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtUdm As Landador.Controlli.RegExTextBox2
    Friend WithEvents RecordSelector As ZNET.Controlli.RecordSelector
    Friend WithEvents LabelEx1 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx2 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx3 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx4 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx8 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx9 As Landador.Controlli.LabelEx
    Protected WithEvents btnSelezionaVariabile As System.Windows.Forms.Button
    Friend WithEvents lbllblModuleNumber As Landador.Controlli.LabelEx
    Friend WithEvents lblModuleNumber As System.Windows.Forms.Label
    Friend WithEvents lbllblVariableNumber As Landador.Controlli.LabelEx
    Friend WithEvents lblVariableNumber As System.Windows.Forms.Label
    Protected WithEvents txtIndirizzoSlave As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkAverageEnabled As System.Windows.Forms.CheckBox
    Protected WithEvents txtIndirizzo As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbRegisterType As System.Windows.Forms.ComboBox
    Friend WithEvents mDS As ZNET.dsS401
    Friend WithEvents cmbDataType As System.Windows.Forms.ComboBox
    Friend WithEvents lblDataTypeBoolean As System.Windows.Forms.Label
    Friend WithEvents gbOrdinamento As System.Windows.Forms.GroupBox
    Friend WithEvents rbLSW As System.Windows.Forms.RadioButton
    Friend WithEvents rbMSW As System.Windows.Forms.RadioButton
    Friend WithEvents gbScalamento As System.Windows.Forms.GroupBox
    Friend WithEvents rbIsScaleTypeFloat As System.Windows.Forms.RadioButton
    Friend WithEvents rbIsScaleTypeInt32 As System.Windows.Forms.RadioButton
    Friend WithEvents rbIsOffsetTypeFloat As System.Windows.Forms.RadioButton
    Friend WithEvents rbIsOffsetTypeInt32 As System.Windows.Forms.RadioButton
    Friend WithEvents txtOffset As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents txtScale As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents cmbCifreDecimali As System.Windows.Forms.ComboBox
    Friend WithEvents LabelEx5 As Landador.Controlli.LabelEx
    Friend WithEvents chkViewEnabled As System.Windows.Forms.CheckBox
    Protected WithEvents btnSpecialChar As System.Windows.Forms.Button
    Friend WithEvents pnlOffset As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelEx7 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx6 As Landador.Controlli.LabelEx
    Friend WithEvents gbCifre As System.Windows.Forms.GroupBox
    Friend WithEvents lblRegAddress4XXXX As System.Windows.Forms.Label
    Friend WithEvents chkS401_Avanzato As System.Windows.Forms.CheckBox
    Friend WithEvents chkLettInterna As System.Windows.Forms.CheckBox
    Friend WithEvents gbVariabile As System.Windows.Forms.GroupBox
End Class

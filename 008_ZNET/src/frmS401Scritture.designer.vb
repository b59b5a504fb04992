Imports ZNET.Controlli
<Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class frmS401Scritture
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmS401Scritture))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.LabelEx3 = New Landador.Controlli.LabelEx
        Me.LabelEx4 = New Landador.Controlli.LabelEx
        Me.LabelEx8 = New Landador.Controlli.LabelEx
        Me.LabelEx9 = New Landador.Controlli.LabelEx
        Me.btnSelezionaVariabile = New System.Windows.Forms.Button
        Me.txtWordAllarme = New C1.Win.C1Input.C1NumericEdit
        Me.LabelEx2 = New Landador.Controlli.LabelEx
        Me.cmbTriggerMode = New System.Windows.Forms.ComboBox
        Me.LabelEx1 = New Landador.Controlli.LabelEx
        Me.gbTrigger = New System.Windows.Forms.GroupBox
        Me.rbIs_THR_LO = New System.Windows.Forms.RadioButton
        Me.rbIs_THR_HI = New System.Windows.Forms.RadioButton
        Me.cmbBit = New System.Windows.Forms.ComboBox
        Me.lblBit = New Landador.Controlli.LabelEx
        Me.LabelEx6 = New Landador.Controlli.LabelEx
        Me.cmbInputID = New System.Windows.Forms.ComboBox
        Me.chkTriggerEnabled = New System.Windows.Forms.CheckBox
        Me.gbOrdinamento = New System.Windows.Forms.GroupBox
        Me.rbLSW = New System.Windows.Forms.RadioButton
        Me.rbMSW = New System.Windows.Forms.RadioButton
        Me.lblDataTypeBoolean = New System.Windows.Forms.Label
        Me.cmbDataType = New System.Windows.Forms.ComboBox
        Me.cmbRegisterType = New System.Windows.Forms.ComboBox
        Me.txtIndirizzo = New System.Windows.Forms.NumericUpDown
        Me.txtIndirizzoSlave = New System.Windows.Forms.NumericUpDown
        Me.mDS = New dsS401
        Me.RecordSelector = New RecordSelector
        Me.lblRegAddress4XXXX = New System.Windows.Forms.Label
        CType(Me.txtWordAllarme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbTrigger.SuspendLayout()
        Me.gbOrdinamento.SuspendLayout()
        CType(Me.txtIndirizzo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzoSlave, System.ComponentModel.ISupportInitialize).BeginInit()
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
        resources.ApplyResources(Me.btnSelezionaVariabile, "btnSelezionaVariabile")
        Me.btnSelezionaVariabile.BackColor = System.Drawing.SystemColors.Control
        Me.btnSelezionaVariabile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelezionaVariabile.Name = "btnSelezionaVariabile"
        Me.btnSelezionaVariabile.UseVisualStyleBackColor = False
        '
        'txtWordAllarme
        '
        resources.ApplyResources(Me.txtWordAllarme, "txtWordAllarme")
        Me.txtWordAllarme.DisplayFormat.Inherit = CType(resources.GetObject("txtWordAllarme.DisplayFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtWordAllarme.DropDownFormClassName = "ZNET.KeyPadDropDown"
        Me.txtWordAllarme.EditFormat.Inherit = CType(resources.GetObject("txtWordAllarme.EditFormat.Inherit"), C1.Win.C1Input.FormatInfoInheritFlags)
        Me.txtWordAllarme.Name = "txtWordAllarme"
        Me.txtWordAllarme.ParseInfo.Inherit = CType(resources.GetObject("txtWordAllarme.ParseInfo.Inherit"), C1.Win.C1Input.ParseInfoInheritFlags)
        Me.txtWordAllarme.PreValidation.Inherit = CType(resources.GetObject("txtWordAllarme.PreValidation.Inherit"), C1.Win.C1Input.PreValidationInheritFlags)
        '
        'LabelEx2
        '
        resources.ApplyResources(Me.LabelEx2, "LabelEx2")
        Me.LabelEx2.Name = "LabelEx2"
        '
        'cmbTriggerMode
        '
        Me.cmbTriggerMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTriggerMode.FormattingEnabled = True
        resources.ApplyResources(Me.cmbTriggerMode, "cmbTriggerMode")
        Me.cmbTriggerMode.Name = "cmbTriggerMode"
        '
        'LabelEx1
        '
        resources.ApplyResources(Me.LabelEx1, "LabelEx1")
        Me.LabelEx1.Name = "LabelEx1"
        '
        'gbTrigger
        '
        Me.gbTrigger.Controls.Add(Me.rbIs_THR_LO)
        Me.gbTrigger.Controls.Add(Me.rbIs_THR_HI)
        resources.ApplyResources(Me.gbTrigger, "gbTrigger")
        Me.gbTrigger.Name = "gbTrigger"
        Me.gbTrigger.TabStop = False
        '
        'rbIs_THR_LO
        '
        resources.ApplyResources(Me.rbIs_THR_LO, "rbIs_THR_LO")
        Me.rbIs_THR_LO.Name = "rbIs_THR_LO"
        Me.rbIs_THR_LO.UseVisualStyleBackColor = True
        '
        'rbIs_THR_HI
        '
        resources.ApplyResources(Me.rbIs_THR_HI, "rbIs_THR_HI")
        Me.rbIs_THR_HI.Checked = True
        Me.rbIs_THR_HI.Name = "rbIs_THR_HI"
        Me.rbIs_THR_HI.TabStop = True
        Me.rbIs_THR_HI.UseVisualStyleBackColor = True
        '
        'cmbBit
        '
        Me.cmbBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBit.FormattingEnabled = True
        Me.cmbBit.Items.AddRange(New Object() {resources.GetString("cmbBit.Items"), resources.GetString("cmbBit.Items1"), resources.GetString("cmbBit.Items2"), resources.GetString("cmbBit.Items3"), resources.GetString("cmbBit.Items4"), resources.GetString("cmbBit.Items5"), resources.GetString("cmbBit.Items6"), resources.GetString("cmbBit.Items7"), resources.GetString("cmbBit.Items8"), resources.GetString("cmbBit.Items9"), resources.GetString("cmbBit.Items10"), resources.GetString("cmbBit.Items11"), resources.GetString("cmbBit.Items12"), resources.GetString("cmbBit.Items13"), resources.GetString("cmbBit.Items14"), resources.GetString("cmbBit.Items15")})
        resources.ApplyResources(Me.cmbBit, "cmbBit")
        Me.cmbBit.Name = "cmbBit"
        '
        'lblBit
        '
        resources.ApplyResources(Me.lblBit, "lblBit")
        Me.lblBit.Name = "lblBit"
        '
        'LabelEx6
        '
        resources.ApplyResources(Me.LabelEx6, "LabelEx6")
        Me.LabelEx6.Name = "LabelEx6"
        '
        'cmbInputID
        '
        Me.cmbInputID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInputID.FormattingEnabled = True
        resources.ApplyResources(Me.cmbInputID, "cmbInputID")
        Me.cmbInputID.Name = "cmbInputID"
        '
        'chkTriggerEnabled
        '
        resources.ApplyResources(Me.chkTriggerEnabled, "chkTriggerEnabled")
        Me.chkTriggerEnabled.Name = "chkTriggerEnabled"
        Me.chkTriggerEnabled.UseVisualStyleBackColor = True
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
        Me.rbLSW.UseVisualStyleBackColor = True
        '
        'rbMSW
        '
        resources.ApplyResources(Me.rbMSW, "rbMSW")
        Me.rbMSW.Checked = True
        Me.rbMSW.Name = "rbMSW"
        Me.rbMSW.TabStop = True
        Me.rbMSW.UseVisualStyleBackColor = True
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
        Me.txtIndirizzo.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtIndirizzo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtIndirizzoSlave
        '
        resources.ApplyResources(Me.txtIndirizzoSlave, "txtIndirizzoSlave")
        Me.txtIndirizzoSlave.Maximum = New Decimal(New Integer() {247, 0, 0, 0})
        Me.txtIndirizzoSlave.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoSlave.Name = "txtIndirizzoSlave"
        Me.txtIndirizzoSlave.Value = New Decimal(New Integer() {1, 0, 0, 0})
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
        'lblRegAddress4XXXX
        '
        Me.lblRegAddress4XXXX.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblRegAddress4XXXX, "lblRegAddress4XXXX")
        Me.lblRegAddress4XXXX.Name = "lblRegAddress4XXXX"
        '
        'frmS401Scritture
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.lblRegAddress4XXXX)
        Me.Controls.Add(Me.txtWordAllarme)
        Me.Controls.Add(Me.LabelEx2)
        Me.Controls.Add(Me.RecordSelector)
        Me.Controls.Add(Me.cmbTriggerMode)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.LabelEx1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gbTrigger)
        Me.Controls.Add(Me.LabelEx6)
        Me.Controls.Add(Me.cmbBit)
        Me.Controls.Add(Me.LabelEx4)
        Me.Controls.Add(Me.lblBit)
        Me.Controls.Add(Me.LabelEx3)
        Me.Controls.Add(Me.btnSelezionaVariabile)
        Me.Controls.Add(Me.cmbInputID)
        Me.Controls.Add(Me.LabelEx9)
        Me.Controls.Add(Me.chkTriggerEnabled)
        Me.Controls.Add(Me.LabelEx8)
        Me.Controls.Add(Me.gbOrdinamento)
        Me.Controls.Add(Me.txtIndirizzoSlave)
        Me.Controls.Add(Me.lblDataTypeBoolean)
        Me.Controls.Add(Me.txtIndirizzo)
        Me.Controls.Add(Me.cmbDataType)
        Me.Controls.Add(Me.cmbRegisterType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmS401Scritture"
        Me.ShowInTaskbar = False
        CType(Me.txtWordAllarme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbTrigger.ResumeLayout(False)
        Me.gbTrigger.PerformLayout()
        Me.gbOrdinamento.ResumeLayout(False)
        Me.gbOrdinamento.PerformLayout()
        CType(Me.txtIndirizzo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzoSlave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.mDS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents RecordSelector As ZNET.Controlli.RecordSelector
    Friend WithEvents LabelEx3 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx4 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx8 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx9 As Landador.Controlli.LabelEx
    Protected WithEvents btnSelezionaVariabile As System.Windows.Forms.Button
    Protected WithEvents txtIndirizzoSlave As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIndirizzo As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbRegisterType As System.Windows.Forms.ComboBox
    Friend WithEvents mDS As ZNET.dsS401
    Friend WithEvents cmbDataType As System.Windows.Forms.ComboBox
    Friend WithEvents lblDataTypeBoolean As System.Windows.Forms.Label
    Friend WithEvents gbOrdinamento As System.Windows.Forms.GroupBox
    Friend WithEvents rbLSW As System.Windows.Forms.RadioButton
    Friend WithEvents rbMSW As System.Windows.Forms.RadioButton
    Friend WithEvents chkTriggerEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents LabelEx6 As Landador.Controlli.LabelEx
    Friend WithEvents cmbInputID As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBit As System.Windows.Forms.ComboBox
    Friend WithEvents lblBit As Landador.Controlli.LabelEx
    Friend WithEvents gbTrigger As System.Windows.Forms.GroupBox
    Friend WithEvents rbIs_THR_LO As System.Windows.Forms.RadioButton
    Friend WithEvents rbIs_THR_HI As System.Windows.Forms.RadioButton
    Friend WithEvents cmbTriggerMode As System.Windows.Forms.ComboBox
    Friend WithEvents LabelEx1 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx2 As Landador.Controlli.LabelEx
    Friend WithEvents lblRegAddress4XXXX As System.Windows.Forms.Label
    Friend WithEvents txtWordAllarme As C1.Win.C1Input.C1NumericEdit
End Class

Imports ZNET.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmS401Funzioni
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmS401Funzioni))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.txtNome = New Landador.Controlli.RegExTextBox2
        Me.txtUdm = New Landador.Controlli.RegExTextBox2
        Me.LabelEx1 = New Landador.Controlli.LabelEx
        Me.LabelEx2 = New Landador.Controlli.LabelEx
        Me.LabelEx9 = New Landador.Controlli.LabelEx
        Me.chkViewEnabled = New System.Windows.Forms.CheckBox
        Me.cmbCifreDecimali = New System.Windows.Forms.ComboBox
        Me.LabelEx5 = New Landador.Controlli.LabelEx
        Me.gbOffset = New System.Windows.Forms.GroupBox
        Me.txtOffset = New C1.Win.C1Input.C1NumericEdit
        Me.rbIsOffsetTypeFloat = New System.Windows.Forms.RadioButton
        Me.rbIsOffsetTypeInt32 = New System.Windows.Forms.RadioButton
        Me.gbScalamento = New System.Windows.Forms.GroupBox
        Me.txtScale = New C1.Win.C1Input.C1NumericEdit
        Me.rbIsScaleTypeFloat = New System.Windows.Forms.RadioButton
        Me.rbIsScaleTypeInt32 = New System.Windows.Forms.RadioButton
        Me.chkIsThresholdEnabled = New System.Windows.Forms.CheckBox
        Me.cmbOperationCode = New System.Windows.Forms.ComboBox
        Me.cmbInputID1 = New System.Windows.Forms.ComboBox
        Me.LabelEx6 = New Landador.Controlli.LabelEx
        Me.LabelEx7 = New Landador.Controlli.LabelEx
        Me.cmbInputID2 = New System.Windows.Forms.ComboBox
        Me.cmbInputID3 = New System.Windows.Forms.ComboBox
        Me.LabelEx12 = New Landador.Controlli.LabelEx
        Me.chkHI_THR_ENABLED = New System.Windows.Forms.CheckBox
        Me.chkLO_THR_ENABLED = New System.Windows.Forms.CheckBox
        Me.gbHiThr = New System.Windows.Forms.GroupBox
        Me.txtHI_THR = New C1.Win.C1Input.C1NumericEdit
        Me.rbHI_THR_IsFloat = New System.Windows.Forms.RadioButton
        Me.rbHI_THR_IsInt32 = New System.Windows.Forms.RadioButton
        Me.gbLoThr = New System.Windows.Forms.GroupBox
        Me.txtLO_THR = New C1.Win.C1Input.C1NumericEdit
        Me.rbLO_THR_IsFloat = New System.Windows.Forms.RadioButton
        Me.rbLO_THR_IsInt32 = New System.Windows.Forms.RadioButton
        Me.gbLoHyst = New System.Windows.Forms.GroupBox
        Me.txtLO_HYST = New C1.Win.C1Input.C1NumericEdit
        Me.rbLO_HYST_IsFloat = New System.Windows.Forms.RadioButton
        Me.rbLO_HYST_IsInt32 = New System.Windows.Forms.RadioButton
        Me.chkLO_HYST_ENABLED = New System.Windows.Forms.CheckBox
        Me.gbHiHyst = New System.Windows.Forms.GroupBox
        Me.txtHI_HYST = New C1.Win.C1Input.C1NumericEdit
        Me.rbHI_HYST_IsFloat = New System.Windows.Forms.RadioButton
        Me.rbHI_HYST_IsInt32 = New System.Windows.Forms.RadioButton
        Me.chkHI_HYST_ENABLED = New System.Windows.Forms.CheckBox
        Me.lblDataType = New System.Windows.Forms.Label
        Me.LabelEx8 = New Landador.Controlli.LabelEx
        Me.RecordSelector = New ZNET.Controlli.RecordSelector
        Me.btnSpecialChar = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.gbOffset.SuspendLayout()
        CType(Me.txtOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbScalamento.SuspendLayout()
        CType(Me.txtScale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbHiThr.SuspendLayout()
        CType(Me.txtHI_THR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbLoThr.SuspendLayout()
        CType(Me.txtLO_THR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbLoHyst.SuspendLayout()
        CType(Me.txtLO_HYST, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbHiHyst.SuspendLayout()
        CType(Me.txtHI_HYST, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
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
        Me.txtNome.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Nome
        '
        'txtUdm
        '
        resources.ApplyResources(Me.txtUdm, "txtUdm")
        Me.txtUdm.Name = "txtUdm"
        Me.txtUdm.Pattern = "^([ '()_%/a-zA-Z\xB2\xB3\u00BA\u03B1\u00DF\u0393\u03C0\u03A3\u03C3\u00B5\u03C4\u03A6\u0398\u03A9\u03B4\u221E\u03C6\u03B5]{0,5})$"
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
        'LabelEx9
        '
        resources.ApplyResources(Me.LabelEx9, "LabelEx9")
        Me.LabelEx9.Name = "LabelEx9"
        '
        'chkViewEnabled
        '
        resources.ApplyResources(Me.chkViewEnabled, "chkViewEnabled")
        Me.chkViewEnabled.Name = "chkViewEnabled"
        Me.chkViewEnabled.UseVisualStyleBackColor = True
        '
        'cmbCifreDecimali
        '
        Me.cmbCifreDecimali.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbCifreDecimali, "cmbCifreDecimali")
        Me.cmbCifreDecimali.FormattingEnabled = True
        Me.cmbCifreDecimali.Name = "cmbCifreDecimali"
        '
        'LabelEx5
        '
        resources.ApplyResources(Me.LabelEx5, "LabelEx5")
        Me.LabelEx5.Name = "LabelEx5"
        '
        'gbOffset
        '
        Me.gbOffset.Controls.Add(Me.txtOffset)
        Me.gbOffset.Controls.Add(Me.rbIsOffsetTypeFloat)
        Me.gbOffset.Controls.Add(Me.rbIsOffsetTypeInt32)
        resources.ApplyResources(Me.gbOffset, "gbOffset")
        Me.gbOffset.Name = "gbOffset"
        Me.gbOffset.TabStop = False
        '
        'txtOffset
        '
        resources.ApplyResources(Me.txtOffset, "txtOffset")
        Me.txtOffset.DropDownFormClassName = "ZNET.KeyPadDropDown"
        Me.txtOffset.Name = "txtOffset"
        '
        'rbIsOffsetTypeFloat
        '
        resources.ApplyResources(Me.rbIsOffsetTypeFloat, "rbIsOffsetTypeFloat")
        Me.rbIsOffsetTypeFloat.Name = "rbIsOffsetTypeFloat"
        Me.rbIsOffsetTypeFloat.TabStop = True
        Me.rbIsOffsetTypeFloat.UseVisualStyleBackColor = True
        '
        'rbIsOffsetTypeInt32
        '
        resources.ApplyResources(Me.rbIsOffsetTypeInt32, "rbIsOffsetTypeInt32")
        Me.rbIsOffsetTypeInt32.Checked = True
        Me.rbIsOffsetTypeInt32.Name = "rbIsOffsetTypeInt32"
        Me.rbIsOffsetTypeInt32.TabStop = True
        Me.rbIsOffsetTypeInt32.UseVisualStyleBackColor = True
        '
        'gbScalamento
        '
        Me.gbScalamento.Controls.Add(Me.txtScale)
        Me.gbScalamento.Controls.Add(Me.rbIsScaleTypeFloat)
        Me.gbScalamento.Controls.Add(Me.rbIsScaleTypeInt32)
        resources.ApplyResources(Me.gbScalamento, "gbScalamento")
        Me.gbScalamento.Name = "gbScalamento"
        Me.gbScalamento.TabStop = False
        '
        'txtScale
        '
        resources.ApplyResources(Me.txtScale, "txtScale")
        Me.txtScale.DropDownFormClassName = "ZNET.KeyPadDropDown"
        Me.txtScale.Name = "txtScale"
        '
        'rbIsScaleTypeFloat
        '
        resources.ApplyResources(Me.rbIsScaleTypeFloat, "rbIsScaleTypeFloat")
        Me.rbIsScaleTypeFloat.Name = "rbIsScaleTypeFloat"
        Me.rbIsScaleTypeFloat.TabStop = True
        Me.rbIsScaleTypeFloat.UseVisualStyleBackColor = True
        '
        'rbIsScaleTypeInt32
        '
        resources.ApplyResources(Me.rbIsScaleTypeInt32, "rbIsScaleTypeInt32")
        Me.rbIsScaleTypeInt32.Checked = True
        Me.rbIsScaleTypeInt32.Name = "rbIsScaleTypeInt32"
        Me.rbIsScaleTypeInt32.TabStop = True
        Me.rbIsScaleTypeInt32.UseVisualStyleBackColor = True
        '
        'chkIsThresholdEnabled
        '
        resources.ApplyResources(Me.chkIsThresholdEnabled, "chkIsThresholdEnabled")
        Me.chkIsThresholdEnabled.Checked = True
        Me.chkIsThresholdEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsThresholdEnabled.Name = "chkIsThresholdEnabled"
        Me.chkIsThresholdEnabled.UseVisualStyleBackColor = True
        '
        'cmbOperationCode
        '
        Me.cmbOperationCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOperationCode.FormattingEnabled = True
        resources.ApplyResources(Me.cmbOperationCode, "cmbOperationCode")
        Me.cmbOperationCode.Name = "cmbOperationCode"
        '
        'cmbInputID1
        '
        Me.cmbInputID1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInputID1.FormattingEnabled = True
        resources.ApplyResources(Me.cmbInputID1, "cmbInputID1")
        Me.cmbInputID1.Name = "cmbInputID1"
        '
        'LabelEx6
        '
        resources.ApplyResources(Me.LabelEx6, "LabelEx6")
        Me.LabelEx6.Name = "LabelEx6"
        '
        'LabelEx7
        '
        resources.ApplyResources(Me.LabelEx7, "LabelEx7")
        Me.LabelEx7.Name = "LabelEx7"
        '
        'cmbInputID2
        '
        Me.cmbInputID2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInputID2.FormattingEnabled = True
        resources.ApplyResources(Me.cmbInputID2, "cmbInputID2")
        Me.cmbInputID2.Name = "cmbInputID2"
        '
        'cmbInputID3
        '
        Me.cmbInputID3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInputID3.FormattingEnabled = True
        resources.ApplyResources(Me.cmbInputID3, "cmbInputID3")
        Me.cmbInputID3.Name = "cmbInputID3"
        '
        'LabelEx12
        '
        resources.ApplyResources(Me.LabelEx12, "LabelEx12")
        Me.LabelEx12.Name = "LabelEx12"
        '
        'chkHI_THR_ENABLED
        '
        resources.ApplyResources(Me.chkHI_THR_ENABLED, "chkHI_THR_ENABLED")
        Me.chkHI_THR_ENABLED.Checked = True
        Me.chkHI_THR_ENABLED.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHI_THR_ENABLED.Name = "chkHI_THR_ENABLED"
        Me.chkHI_THR_ENABLED.UseVisualStyleBackColor = True
        '
        'chkLO_THR_ENABLED
        '
        resources.ApplyResources(Me.chkLO_THR_ENABLED, "chkLO_THR_ENABLED")
        Me.chkLO_THR_ENABLED.Checked = True
        Me.chkLO_THR_ENABLED.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLO_THR_ENABLED.Name = "chkLO_THR_ENABLED"
        Me.chkLO_THR_ENABLED.UseVisualStyleBackColor = True
        '
        'gbHiThr
        '
        Me.gbHiThr.Controls.Add(Me.txtHI_THR)
        Me.gbHiThr.Controls.Add(Me.rbHI_THR_IsFloat)
        Me.gbHiThr.Controls.Add(Me.rbHI_THR_IsInt32)
        Me.gbHiThr.Controls.Add(Me.chkHI_THR_ENABLED)
        resources.ApplyResources(Me.gbHiThr, "gbHiThr")
        Me.gbHiThr.Name = "gbHiThr"
        Me.gbHiThr.TabStop = False
        '
        'txtHI_THR
        '
        resources.ApplyResources(Me.txtHI_THR, "txtHI_THR")
        Me.txtHI_THR.DropDownFormClassName = "ZNET.KeyPadDropDown"
        Me.txtHI_THR.Name = "txtHI_THR"
        '
        'rbHI_THR_IsFloat
        '
        resources.ApplyResources(Me.rbHI_THR_IsFloat, "rbHI_THR_IsFloat")
        Me.rbHI_THR_IsFloat.Name = "rbHI_THR_IsFloat"
        Me.rbHI_THR_IsFloat.TabStop = True
        Me.rbHI_THR_IsFloat.UseVisualStyleBackColor = True
        '
        'rbHI_THR_IsInt32
        '
        resources.ApplyResources(Me.rbHI_THR_IsInt32, "rbHI_THR_IsInt32")
        Me.rbHI_THR_IsInt32.Checked = True
        Me.rbHI_THR_IsInt32.Name = "rbHI_THR_IsInt32"
        Me.rbHI_THR_IsInt32.TabStop = True
        Me.rbHI_THR_IsInt32.UseVisualStyleBackColor = True
        '
        'gbLoThr
        '
        Me.gbLoThr.Controls.Add(Me.txtLO_THR)
        Me.gbLoThr.Controls.Add(Me.rbLO_THR_IsFloat)
        Me.gbLoThr.Controls.Add(Me.rbLO_THR_IsInt32)
        Me.gbLoThr.Controls.Add(Me.chkLO_THR_ENABLED)
        resources.ApplyResources(Me.gbLoThr, "gbLoThr")
        Me.gbLoThr.Name = "gbLoThr"
        Me.gbLoThr.TabStop = False
        '
        'txtLO_THR
        '
        resources.ApplyResources(Me.txtLO_THR, "txtLO_THR")
        Me.txtLO_THR.DropDownFormClassName = "ZNET.KeyPadDropDown"
        Me.txtLO_THR.Name = "txtLO_THR"
        '
        'rbLO_THR_IsFloat
        '
        resources.ApplyResources(Me.rbLO_THR_IsFloat, "rbLO_THR_IsFloat")
        Me.rbLO_THR_IsFloat.Name = "rbLO_THR_IsFloat"
        Me.rbLO_THR_IsFloat.TabStop = True
        Me.rbLO_THR_IsFloat.UseVisualStyleBackColor = True
        '
        'rbLO_THR_IsInt32
        '
        resources.ApplyResources(Me.rbLO_THR_IsInt32, "rbLO_THR_IsInt32")
        Me.rbLO_THR_IsInt32.Checked = True
        Me.rbLO_THR_IsInt32.Name = "rbLO_THR_IsInt32"
        Me.rbLO_THR_IsInt32.TabStop = True
        Me.rbLO_THR_IsInt32.UseVisualStyleBackColor = True
        '
        'gbLoHyst
        '
        Me.gbLoHyst.Controls.Add(Me.txtLO_HYST)
        Me.gbLoHyst.Controls.Add(Me.rbLO_HYST_IsFloat)
        Me.gbLoHyst.Controls.Add(Me.rbLO_HYST_IsInt32)
        Me.gbLoHyst.Controls.Add(Me.chkLO_HYST_ENABLED)
        resources.ApplyResources(Me.gbLoHyst, "gbLoHyst")
        Me.gbLoHyst.Name = "gbLoHyst"
        Me.gbLoHyst.TabStop = False
        '
        'txtLO_HYST
        '
        resources.ApplyResources(Me.txtLO_HYST, "txtLO_HYST")
        Me.txtLO_HYST.DropDownFormClassName = "ZNET.KeyPadDropDown"
        Me.txtLO_HYST.Name = "txtLO_HYST"
        '
        'rbLO_HYST_IsFloat
        '
        resources.ApplyResources(Me.rbLO_HYST_IsFloat, "rbLO_HYST_IsFloat")
        Me.rbLO_HYST_IsFloat.Name = "rbLO_HYST_IsFloat"
        Me.rbLO_HYST_IsFloat.TabStop = True
        Me.rbLO_HYST_IsFloat.UseVisualStyleBackColor = True
        '
        'rbLO_HYST_IsInt32
        '
        resources.ApplyResources(Me.rbLO_HYST_IsInt32, "rbLO_HYST_IsInt32")
        Me.rbLO_HYST_IsInt32.Checked = True
        Me.rbLO_HYST_IsInt32.Name = "rbLO_HYST_IsInt32"
        Me.rbLO_HYST_IsInt32.TabStop = True
        Me.rbLO_HYST_IsInt32.UseVisualStyleBackColor = True
        '
        'chkLO_HYST_ENABLED
        '
        resources.ApplyResources(Me.chkLO_HYST_ENABLED, "chkLO_HYST_ENABLED")
        Me.chkLO_HYST_ENABLED.Checked = True
        Me.chkLO_HYST_ENABLED.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLO_HYST_ENABLED.Name = "chkLO_HYST_ENABLED"
        Me.chkLO_HYST_ENABLED.UseVisualStyleBackColor = True
        '
        'gbHiHyst
        '
        Me.gbHiHyst.Controls.Add(Me.txtHI_HYST)
        Me.gbHiHyst.Controls.Add(Me.rbHI_HYST_IsFloat)
        Me.gbHiHyst.Controls.Add(Me.rbHI_HYST_IsInt32)
        Me.gbHiHyst.Controls.Add(Me.chkHI_HYST_ENABLED)
        resources.ApplyResources(Me.gbHiHyst, "gbHiHyst")
        Me.gbHiHyst.Name = "gbHiHyst"
        Me.gbHiHyst.TabStop = False
        '
        'txtHI_HYST
        '
        resources.ApplyResources(Me.txtHI_HYST, "txtHI_HYST")
        Me.txtHI_HYST.DropDownFormClassName = "ZNET.KeyPadDropDown"
        Me.txtHI_HYST.Name = "txtHI_HYST"
        '
        'rbHI_HYST_IsFloat
        '
        resources.ApplyResources(Me.rbHI_HYST_IsFloat, "rbHI_HYST_IsFloat")
        Me.rbHI_HYST_IsFloat.Name = "rbHI_HYST_IsFloat"
        Me.rbHI_HYST_IsFloat.TabStop = True
        Me.rbHI_HYST_IsFloat.UseVisualStyleBackColor = True
        '
        'rbHI_HYST_IsInt32
        '
        resources.ApplyResources(Me.rbHI_HYST_IsInt32, "rbHI_HYST_IsInt32")
        Me.rbHI_HYST_IsInt32.Checked = True
        Me.rbHI_HYST_IsInt32.Name = "rbHI_HYST_IsInt32"
        Me.rbHI_HYST_IsInt32.TabStop = True
        Me.rbHI_HYST_IsInt32.UseVisualStyleBackColor = True
        '
        'chkHI_HYST_ENABLED
        '
        resources.ApplyResources(Me.chkHI_HYST_ENABLED, "chkHI_HYST_ENABLED")
        Me.chkHI_HYST_ENABLED.Checked = True
        Me.chkHI_HYST_ENABLED.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHI_HYST_ENABLED.Name = "chkHI_HYST_ENABLED"
        Me.chkHI_HYST_ENABLED.UseVisualStyleBackColor = True
        '
        'lblDataType
        '
        Me.lblDataType.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblDataType, "lblDataType")
        Me.lblDataType.Name = "lblDataType"
        '
        'LabelEx8
        '
        resources.ApplyResources(Me.LabelEx8, "LabelEx8")
        Me.LabelEx8.Name = "LabelEx8"
        '
        'RecordSelector
        '
        resources.ApplyResources(Me.RecordSelector, "RecordSelector")
        Me.RecordSelector.Name = "RecordSelector"
        Me.RecordSelector.ShowRefreshButton = False
        Me.RecordSelector.TipoImmagini = ZNET.Controlli.RecordSelector.ImageType.Color
        '
        'btnSpecialChar
        '
        resources.ApplyResources(Me.btnSpecialChar, "btnSpecialChar")
        Me.btnSpecialChar.BackColor = System.Drawing.SystemColors.Control
        Me.btnSpecialChar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSpecialChar.Name = "btnSpecialChar"
        Me.btnSpecialChar.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelEx5)
        Me.GroupBox1.Controls.Add(Me.cmbCifreDecimali)
        Me.GroupBox1.Controls.Add(Me.chkViewEnabled)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'frmS401Funzioni
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSpecialChar)
        Me.Controls.Add(Me.lblDataType)
        Me.Controls.Add(Me.LabelEx8)
        Me.Controls.Add(Me.gbLoHyst)
        Me.Controls.Add(Me.gbHiHyst)
        Me.Controls.Add(Me.gbLoThr)
        Me.Controls.Add(Me.gbHiThr)
        Me.Controls.Add(Me.cmbInputID3)
        Me.Controls.Add(Me.LabelEx12)
        Me.Controls.Add(Me.cmbInputID2)
        Me.Controls.Add(Me.gbOffset)
        Me.Controls.Add(Me.LabelEx7)
        Me.Controls.Add(Me.gbScalamento)
        Me.Controls.Add(Me.LabelEx6)
        Me.Controls.Add(Me.cmbInputID1)
        Me.Controls.Add(Me.chkIsThresholdEnabled)
        Me.Controls.Add(Me.txtUdm)
        Me.Controls.Add(Me.txtNome)
        Me.Controls.Add(Me.LabelEx2)
        Me.Controls.Add(Me.LabelEx1)
        Me.Controls.Add(Me.RecordSelector)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cmbOperationCode)
        Me.Controls.Add(Me.LabelEx9)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmS401Funzioni"
        Me.ShowInTaskbar = False
        Me.gbOffset.ResumeLayout(False)
        Me.gbOffset.PerformLayout()
        CType(Me.txtOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbScalamento.ResumeLayout(False)
        Me.gbScalamento.PerformLayout()
        CType(Me.txtScale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbHiThr.ResumeLayout(False)
        Me.gbHiThr.PerformLayout()
        CType(Me.txtHI_THR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbLoThr.ResumeLayout(False)
        Me.gbLoThr.PerformLayout()
        CType(Me.txtLO_THR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbLoHyst.ResumeLayout(False)
        Me.gbLoHyst.PerformLayout()
        CType(Me.txtLO_HYST, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbHiHyst.ResumeLayout(False)
        Me.gbHiHyst.PerformLayout()
        CType(Me.txtHI_HYST, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtUdm As Landador.Controlli.RegExTextBox2
    Friend WithEvents RecordSelector As RecordSelector
    Friend WithEvents LabelEx1 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx2 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx9 As Landador.Controlli.LabelEx
    Friend WithEvents chkIsThresholdEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents cmbOperationCode As System.Windows.Forms.ComboBox
    Friend WithEvents gbScalamento As System.Windows.Forms.GroupBox
    Friend WithEvents rbIsScaleTypeFloat As System.Windows.Forms.RadioButton
    Friend WithEvents rbIsScaleTypeInt32 As System.Windows.Forms.RadioButton
    Friend WithEvents gbOffset As System.Windows.Forms.GroupBox
    Friend WithEvents rbIsOffsetTypeFloat As System.Windows.Forms.RadioButton
    Friend WithEvents rbIsOffsetTypeInt32 As System.Windows.Forms.RadioButton
    Friend WithEvents txtOffset As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents txtScale As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents cmbCifreDecimali As System.Windows.Forms.ComboBox
    Friend WithEvents LabelEx5 As Landador.Controlli.LabelEx
    Friend WithEvents chkViewEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents cmbInputID1 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelEx6 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx7 As Landador.Controlli.LabelEx
    Friend WithEvents cmbInputID2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbInputID3 As System.Windows.Forms.ComboBox
    Friend WithEvents chkHI_THR_ENABLED As System.Windows.Forms.CheckBox
    Friend WithEvents chkLO_THR_ENABLED As System.Windows.Forms.CheckBox
    Friend WithEvents gbHiThr As System.Windows.Forms.GroupBox
    Friend WithEvents txtHI_THR As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents rbHI_THR_IsFloat As System.Windows.Forms.RadioButton
    Friend WithEvents rbHI_THR_IsInt32 As System.Windows.Forms.RadioButton
    Friend WithEvents gbLoThr As System.Windows.Forms.GroupBox
    Friend WithEvents txtLO_THR As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents rbLO_THR_IsFloat As System.Windows.Forms.RadioButton
    Friend WithEvents rbLO_THR_IsInt32 As System.Windows.Forms.RadioButton
    Friend WithEvents gbLoHyst As System.Windows.Forms.GroupBox
    Friend WithEvents txtLO_HYST As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents rbLO_HYST_IsFloat As System.Windows.Forms.RadioButton
    Friend WithEvents rbLO_HYST_IsInt32 As System.Windows.Forms.RadioButton
    Friend WithEvents gbHiHyst As System.Windows.Forms.GroupBox
    Friend WithEvents txtHI_HYST As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents rbHI_HYST_IsFloat As System.Windows.Forms.RadioButton
    Friend WithEvents rbHI_HYST_IsInt32 As System.Windows.Forms.RadioButton
    Friend WithEvents chkLO_HYST_ENABLED As System.Windows.Forms.CheckBox
    Friend WithEvents chkHI_HYST_ENABLED As System.Windows.Forms.CheckBox
    Friend WithEvents lblDataType As System.Windows.Forms.Label
    Friend WithEvents LabelEx8 As Landador.Controlli.LabelEx
    Protected WithEvents btnSpecialChar As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelEx12 As Landador.Controlli.LabelEx
End Class

Imports ZNET.Controlli
Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ8AI_CH
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmbMode As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCMFLTEN As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPrec As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCMFLT As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDiff As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCM As System.Windows.Forms.ComboBox
    Protected WithEvents txtFLTValue As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtFSM As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtISM As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtFST As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtIST As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblUdm1 As System.Windows.Forms.Label
    Friend WithEvents lblUdm2 As System.Windows.Forms.Label
    Friend WithEvents chkEnable As System.Windows.Forms.CheckBox

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ8AI_CH))
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtFLTValue = New System.Windows.Forms.NumericUpDown
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtFSM = New System.Windows.Forms.NumericUpDown
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtISM = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFST = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtIST = New System.Windows.Forms.NumericUpDown
        Me.cmbMode = New System.Windows.Forms.ComboBox
        Me.cmbCMFLTEN = New System.Windows.Forms.ComboBox
        Me.cmbPrec = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkEnable = New System.Windows.Forms.CheckBox
        Me.lblUdm2 = New System.Windows.Forms.Label
        Me.lblUdm1 = New System.Windows.Forms.Label
        Me.cmbCMFLT = New System.Windows.Forms.ComboBox
        Me.cmbDiff = New System.Windows.Forms.ComboBox
        Me.cmbCM = New System.Windows.Forms.ComboBox
        CType(Me.txtFLTValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFSM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtISM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIST, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label34
        '
        Me.Label34.AccessibleDescription = Nothing
        Me.Label34.AccessibleName = Nothing
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'txtFLTValue
        '
        Me.txtFLTValue.AccessibleDescription = Nothing
        Me.txtFLTValue.AccessibleName = Nothing
        resources.ApplyResources(Me.txtFLTValue, "txtFLTValue")
        Me.txtFLTValue.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtFLTValue.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.txtFLTValue.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtFLTValue.Name = "txtFLTValue"
        '
        'Label31
        '
        Me.Label31.AccessibleDescription = Nothing
        Me.Label31.AccessibleName = Nothing
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'txtFSM
        '
        Me.txtFSM.AccessibleDescription = Nothing
        Me.txtFSM.AccessibleName = Nothing
        resources.ApplyResources(Me.txtFSM, "txtFSM")
        Me.txtFSM.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtFSM.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.txtFSM.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtFSM.Name = "txtFSM"
        '
        'Label30
        '
        Me.Label30.AccessibleDescription = Nothing
        Me.Label30.AccessibleName = Nothing
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'txtISM
        '
        Me.txtISM.AccessibleDescription = Nothing
        Me.txtISM.AccessibleName = Nothing
        resources.ApplyResources(Me.txtISM, "txtISM")
        Me.txtISM.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtISM.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.txtISM.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtISM.Name = "txtISM"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtFST
        '
        Me.txtFST.AccessibleDescription = Nothing
        Me.txtFST.AccessibleName = Nothing
        resources.ApplyResources(Me.txtFST, "txtFST")
        Me.txtFST.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtFST.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.txtFST.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtFST.Name = "txtFST"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtIST
        '
        Me.txtIST.AccessibleDescription = Nothing
        Me.txtIST.AccessibleName = Nothing
        resources.ApplyResources(Me.txtIST, "txtIST")
        Me.txtIST.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtIST.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.txtIST.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtIST.Name = "txtIST"
        '
        'cmbMode
        '
        Me.cmbMode.AccessibleDescription = Nothing
        Me.cmbMode.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbMode, "cmbMode")
        Me.cmbMode.BackgroundImage = Nothing
        Me.cmbMode.DisplayMember = "Nome"
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMode.Name = "cmbMode"
        '
        'cmbCMFLTEN
        '
        Me.cmbCMFLTEN.AccessibleDescription = Nothing
        Me.cmbCMFLTEN.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbCMFLTEN, "cmbCMFLTEN")
        Me.cmbCMFLTEN.BackgroundImage = Nothing
        Me.cmbCMFLTEN.DisplayMember = "Nome"
        Me.cmbCMFLTEN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCMFLTEN.Name = "cmbCMFLTEN"
        '
        'cmbPrec
        '
        Me.cmbPrec.AccessibleDescription = Nothing
        Me.cmbPrec.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbPrec, "cmbPrec")
        Me.cmbPrec.BackgroundImage = Nothing
        Me.cmbPrec.DisplayMember = "Nome"
        Me.cmbPrec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrec.Name = "cmbPrec"
        '
        'Panel1
        '
        Me.Panel1.AccessibleDescription = Nothing
        Me.Panel1.AccessibleName = Nothing
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackgroundImage = Nothing
        Me.Panel1.Controls.Add(Me.chkEnable)
        Me.Panel1.Controls.Add(Me.lblUdm2)
        Me.Panel1.Controls.Add(Me.lblUdm1)
        Me.Panel1.Controls.Add(Me.cmbCMFLTEN)
        Me.Panel1.Controls.Add(Me.cmbPrec)
        Me.Panel1.Controls.Add(Me.cmbMode)
        Me.Panel1.Controls.Add(Me.txtFLTValue)
        Me.Panel1.Controls.Add(Me.cmbCMFLT)
        Me.Panel1.Controls.Add(Me.cmbDiff)
        Me.Panel1.Controls.Add(Me.cmbCM)
        Me.Panel1.Controls.Add(Me.txtFST)
        Me.Panel1.Controls.Add(Me.txtIST)
        Me.Panel1.Controls.Add(Me.txtFSM)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtISM)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Font = Nothing
        Me.Panel1.Name = "Panel1"
        '
        'chkEnable
        '
        Me.chkEnable.AccessibleDescription = Nothing
        Me.chkEnable.AccessibleName = Nothing
        resources.ApplyResources(Me.chkEnable, "chkEnable")
        Me.chkEnable.BackgroundImage = Nothing
        Me.chkEnable.Checked = True
        Me.chkEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnable.Font = Nothing
        Me.chkEnable.Name = "chkEnable"
        '
        'lblUdm2
        '
        Me.lblUdm2.AccessibleDescription = Nothing
        Me.lblUdm2.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUdm2, "lblUdm2")
        Me.lblUdm2.Name = "lblUdm2"
        '
        'lblUdm1
        '
        Me.lblUdm1.AccessibleDescription = Nothing
        Me.lblUdm1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUdm1, "lblUdm1")
        Me.lblUdm1.Name = "lblUdm1"
        '
        'cmbCMFLT
        '
        Me.cmbCMFLT.AccessibleDescription = Nothing
        Me.cmbCMFLT.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbCMFLT, "cmbCMFLT")
        Me.cmbCMFLT.BackgroundImage = Nothing
        Me.cmbCMFLT.DisplayMember = "Nome"
        Me.cmbCMFLT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCMFLT.Name = "cmbCMFLT"
        '
        'cmbDiff
        '
        Me.cmbDiff.AccessibleDescription = Nothing
        Me.cmbDiff.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbDiff, "cmbDiff")
        Me.cmbDiff.BackgroundImage = Nothing
        Me.cmbDiff.DisplayMember = "Nome"
        Me.cmbDiff.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiff.Name = "cmbDiff"
        '
        'cmbCM
        '
        Me.cmbCM.AccessibleDescription = Nothing
        Me.cmbCM.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbCM, "cmbCM")
        Me.cmbCM.BackgroundImage = Nothing
        Me.cmbCM.DisplayMember = "Nome"
        Me.cmbCM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCM.Name = "cmbCM"
        '
        'ctlZ8AI_CH
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ctlZ8AI_CH"
        CType(Me.txtFLTValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFSM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtISM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIST, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace

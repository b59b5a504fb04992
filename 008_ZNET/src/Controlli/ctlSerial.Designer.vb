Namespace Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlSerial
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents udRetry As Landador.Controlli.NumericUpDownEx
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbStopBit As System.Windows.Forms.ComboBox
    Friend WithEvents cmbParity As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDataBit As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBaudrate As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTask As System.Windows.Forms.ComboBox
    Friend WithEvents udFirstSlave As System.Windows.Forms.NumericUpDown
    Friend WithEvents udLastSlave As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpSeriale As System.Windows.Forms.GroupBox
    Friend WithEvents txtTimeout As Landador.Controlli.NumericUpDownEx
    Friend WithEvents txtDelay As Landador.Controlli.NumericUpDownEx
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlSerial))
        Me.grpSeriale = New System.Windows.Forms.GroupBox()
        Me.lblMbusDisclaimer = New System.Windows.Forms.Label()
        Me.udSlaveAddress = New System.Windows.Forms.NumericUpDown()
        Me.lblSlaveAddress = New System.Windows.Forms.Label()
        Me.txtDelay = New Landador.Controlli.NumericUpDownEx()
        Me.txtTimeout = New Landador.Controlli.NumericUpDownEx()
        Me.cmbTask = New System.Windows.Forms.ComboBox()
        Me.udLastSlave = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.udFirstSlave = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.udRetry = New Landador.Controlli.NumericUpDownEx()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbMode = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbStopBit = New System.Windows.Forms.ComboBox()
        Me.cmbParity = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbDataBit = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbBaudrate = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpSeriale.SuspendLayout()
        CType(Me.udSlaveAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udLastSlave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udFirstSlave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udRetry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'grpSeriale
        Me.grpSeriale.Controls.Add(Me.lblMbusDisclaimer)
        Me.grpSeriale.Controls.Add(Me.udSlaveAddress)
        Me.grpSeriale.Controls.Add(Me.lblSlaveAddress)
        Me.grpSeriale.Controls.Add(Me.txtDelay)
        Me.grpSeriale.Controls.Add(Me.txtTimeout)
        Me.grpSeriale.Controls.Add(Me.cmbTask)
        Me.grpSeriale.Controls.Add(Me.udLastSlave)
        Me.grpSeriale.Controls.Add(Me.Label7)
        Me.grpSeriale.Controls.Add(Me.udFirstSlave)
        Me.grpSeriale.Controls.Add(Me.Label6)
        Me.grpSeriale.Controls.Add(Me.udRetry)
        Me.grpSeriale.Controls.Add(Me.Label54)
        Me.grpSeriale.Controls.Add(Me.Label11)
        Me.grpSeriale.Controls.Add(Me.Label13)
        Me.grpSeriale.Controls.Add(Me.cmbMode)
        Me.grpSeriale.Controls.Add(Me.Label10)
        Me.grpSeriale.Controls.Add(Me.cmbStopBit)
        Me.grpSeriale.Controls.Add(Me.cmbParity)
        Me.grpSeriale.Controls.Add(Me.Label5)
        Me.grpSeriale.Controls.Add(Me.Label3)
        Me.grpSeriale.Controls.Add(Me.cmbDataBit)
        Me.grpSeriale.Controls.Add(Me.Label2)
        Me.grpSeriale.Controls.Add(Me.cmbBaudrate)
        Me.grpSeriale.Controls.Add(Me.Label4)
        Me.grpSeriale.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.grpSeriale, "grpSeriale")
        Me.grpSeriale.Name = "grpSeriale"
        Me.grpSeriale.TabStop = False
        'lblMbusDisclaimer
        resources.ApplyResources(Me.lblMbusDisclaimer, "lblMbusDisclaimer")
        Me.lblMbusDisclaimer.Name = "lblMbusDisclaimer"
        'udSlaveAddress
        resources.ApplyResources(Me.udSlaveAddress, "udSlaveAddress")
        Me.udSlaveAddress.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.udSlaveAddress.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udSlaveAddress.Name = "udSlaveAddress"
        Me.udSlaveAddress.Value = New Decimal(New Integer() {1, 0, 0, 0})
        'lblSlaveAddress
        resources.ApplyResources(Me.lblSlaveAddress, "lblSlaveAddress")
        Me.lblSlaveAddress.Name = "lblSlaveAddress"
        'txtDelay
        resources.ApplyResources(Me.txtDelay, "txtDelay")
        Me.txtDelay.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtDelay.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtDelay.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtDelay.Name = "txtDelay"
        Me.txtDelay.Value = New Decimal(New Integer() {10, 0, 0, 0})
        'txtTimeout
        resources.ApplyResources(Me.txtTimeout, "txtTimeout")
        Me.txtTimeout.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtTimeout.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtTimeout.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Value = New Decimal(New Integer() {200, 0, 0, 0})
        'cmbTask
        Me.cmbTask.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTask, "cmbTask")
        Me.cmbTask.Name = "cmbTask"
        'udLastSlave
        resources.ApplyResources(Me.udLastSlave, "udLastSlave")
        Me.udLastSlave.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.udLastSlave.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udLastSlave.Name = "udLastSlave"
        Me.udLastSlave.Value = New Decimal(New Integer() {1, 0, 0, 0})
        'Label7
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        'udFirstSlave
        resources.ApplyResources(Me.udFirstSlave, "udFirstSlave")
        Me.udFirstSlave.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.udFirstSlave.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.udFirstSlave.Name = "udFirstSlave"
        Me.udFirstSlave.Value = New Decimal(New Integer() {1, 0, 0, 0})
        'Label6
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        'udRetry
        resources.ApplyResources(Me.udRetry, "udRetry")
        Me.udRetry.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.udRetry.Name = "udRetry"
        Me.udRetry.Value = New Decimal(New Integer() {3, 0, 0, 0})
        'Label54
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.Name = "Label54"
        'Label11
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        'Label13
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        'cmbMode
        Me.cmbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbMode, "cmbMode")
        Me.cmbMode.Name = "cmbMode"
        'Label10
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        'cmbStopBit
        Me.cmbStopBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbStopBit, "cmbStopBit")
        Me.cmbStopBit.Name = "cmbStopBit"
        'cmbParity
        Me.cmbParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbParity, "cmbParity")
        Me.cmbParity.Name = "cmbParity"
        'Label5
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        'Label3
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        'cmbDataBit
        Me.cmbDataBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbDataBit, "cmbDataBit")
        Me.cmbDataBit.Name = "cmbDataBit"
        'Label2
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        'cmbBaudrate
        Me.cmbBaudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudrate, "cmbBaudrate")
        Me.cmbBaudrate.Name = "cmbBaudrate"
        'Label4
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        'Label1
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        'ctlSerial
        Me.Controls.Add(Me.grpSeriale)
        Me.Name = "ctlSerial"
        resources.ApplyResources(Me, "$this")
        Me.grpSeriale.ResumeLayout(False)
        Me.grpSeriale.PerformLayout()
        CType(Me.udSlaveAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDelay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udLastSlave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udFirstSlave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udRetry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents udSlaveAddress As NumericUpDown
    Friend WithEvents lblSlaveAddress As Label
    Public WithEvents cmbMode As System.Windows.Forms.ComboBox
    Friend WithEvents lblMbusDisclaimer As Label
End Class
End Namespace

Partial Class ctlTimeSelect
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlTimeSelect))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmbBoxInt = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TimeEnd = New System.Windows.Forms.DateTimePicker
        Me.DateEnd = New System.Windows.Forms.DateTimePicker
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TimeStart = New System.Windows.Forms.DateTimePicker
        Me.DateStart = New System.Windows.Forms.DateTimePicker
        Me.btnAvantiVeloce = New System.Windows.Forms.Button
        Me.btnAvanti = New System.Windows.Forms.Button
        Me.btnIndietro = New System.Windows.Forms.Button
        Me.btnIndietroVeloce = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmbBoxInt)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'cmbBoxInt
        '
        Me.cmbBoxInt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBoxInt, "cmbBoxInt")
        Me.cmbBoxInt.Name = "cmbBoxInt"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TimeEnd)
        Me.GroupBox3.Controls.Add(Me.DateEnd)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'TimeEnd
        '
        resources.ApplyResources(Me.TimeEnd, "TimeEnd")
        Me.TimeEnd.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TimeEnd.Name = "TimeEnd"
        Me.TimeEnd.ShowUpDown = True
        Me.TimeEnd.Value = New Date(2006, 4, 10, 0, 0, 0, 0)
        '
        'DateEnd
        '
        resources.ApplyResources(Me.DateEnd, "DateEnd")
        Me.DateEnd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateEnd.Name = "DateEnd"
        Me.DateEnd.Value = New Date(9998, 12, 31, 0, 0, 0, 0)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TimeStart)
        Me.GroupBox2.Controls.Add(Me.DateStart)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'TimeStart
        '
        resources.ApplyResources(Me.TimeStart, "TimeStart")
        Me.TimeStart.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.TimeStart.Name = "TimeStart"
        Me.TimeStart.ShowUpDown = True
        Me.TimeStart.Value = New Date(2006, 4, 10, 0, 0, 0, 0)
        '
        'DateStart
        '
        resources.ApplyResources(Me.DateStart, "DateStart")
        Me.DateStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateStart.Name = "DateStart"
        Me.DateStart.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'btnAvantiVeloce
        '
        resources.ApplyResources(Me.btnAvantiVeloce, "btnAvantiVeloce")
        Me.btnAvantiVeloce.Name = "btnAvantiVeloce"
        '
        'btnAvanti
        '
        resources.ApplyResources(Me.btnAvanti, "btnAvanti")
        Me.btnAvanti.Name = "btnAvanti"
        '
        'btnIndietro
        '
        resources.ApplyResources(Me.btnIndietro, "btnIndietro")
        Me.btnIndietro.Name = "btnIndietro"
        '
        'btnIndietroVeloce
        '
        resources.ApplyResources(Me.btnIndietroVeloce, "btnIndietroVeloce")
        Me.btnIndietroVeloce.Name = "btnIndietroVeloce"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnIndietroVeloce)
        Me.GroupBox1.Controls.Add(Me.btnAvantiVeloce)
        Me.GroupBox1.Controls.Add(Me.btnAvanti)
        Me.GroupBox1.Controls.Add(Me.btnIndietro)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'ctlTimeSelect
        '
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "ctlTimeSelect"
        resources.ApplyResources(Me, "$this")
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbBoxInt As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAvantiVeloce As System.Windows.Forms.Button
    Friend WithEvents btnAvanti As System.Windows.Forms.Button
    Friend WithEvents btnIndietro As System.Windows.Forms.Button
    Friend WithEvents btnIndietroVeloce As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents DateEnd As System.Windows.Forms.DateTimePicker
    Private WithEvents DateStart As System.Windows.Forms.DateTimePicker
    Private WithEvents TimeStart As System.Windows.Forms.DateTimePicker
    Private WithEvents TimeEnd As System.Windows.Forms.DateTimePicker

End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlSTIstogramma
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    Friend WithEvents DateStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents gbDataOra As System.Windows.Forms.GroupBox
    Friend WithEvents cbScalaTemp As System.Windows.Forms.ComboBox
    Friend WithEvents cbFrequenza As System.Windows.Forms.ComboBox
    Friend WithEvents gbScale As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAvanti As System.Windows.Forms.Button
    Friend WithEvents btnIndietro As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlSTIstogramma))
        Me.DateStart = New System.Windows.Forms.DateTimePicker
        Me.gbDataOra = New System.Windows.Forms.GroupBox
        Me.gbScale = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbFrequenza = New System.Windows.Forms.ComboBox
        Me.cbScalaTemp = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnAvanti = New System.Windows.Forms.Button
        Me.btnIndietro = New System.Windows.Forms.Button
        Me.gbDataOra.SuspendLayout()
        Me.gbScale.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DateStart
        '
        resources.ApplyResources(Me.DateStart, "DateStart")
        Me.DateStart.Name = "DateStart"
        Me.DateStart.Value = New Date(2006, 4, 12, 0, 0, 0, 0)
        '
        'gbDataOra
        '
        Me.gbDataOra.Controls.Add(Me.DateStart)
        resources.ApplyResources(Me.gbDataOra, "gbDataOra")
        Me.gbDataOra.Name = "gbDataOra"
        Me.gbDataOra.TabStop = False
        '
        'gbScale
        '
        Me.gbScale.Controls.Add(Me.Label2)
        Me.gbScale.Controls.Add(Me.cbFrequenza)
        Me.gbScale.Controls.Add(Me.cbScalaTemp)
        resources.ApplyResources(Me.gbScale, "gbScale")
        Me.gbScale.Name = "gbScale"
        Me.gbScale.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cbFrequenza
        '
        resources.ApplyResources(Me.cbFrequenza, "cbFrequenza")
        Me.cbFrequenza.Name = "cbFrequenza"
        '
        'cbScalaTemp
        '
        resources.ApplyResources(Me.cbScalaTemp, "cbScalaTemp")
        Me.cbScalaTemp.Name = "cbScalaTemp"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnAvanti)
        Me.GroupBox1.Controls.Add(Me.btnIndietro)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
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
        'ctlSTIstogramma
        '
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbScale)
        Me.Controls.Add(Me.gbDataOra)
        Me.Name = "ctlSTIstogramma"
        resources.ApplyResources(Me, "$this")
        Me.gbDataOra.ResumeLayout(False)
        Me.gbScale.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class

Namespace EVLETIX.HTML
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class ctlSelezionaImmagine
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlSelezionaImmagine))
        Me.btnSelezionaImmagine = New System.Windows.Forms.Button
        Me.il = New System.Windows.Forms.ImageList(Me.components)
        Me.btnRimuoviImmagine = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.nudValoreDa = New System.Windows.Forms.NumericUpDown
        Me.pbImmagineSelezionata = New System.Windows.Forms.PictureBox
        Me.ofd = New System.Windows.Forms.OpenFileDialog
        Me.nudValoreA = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.rbDefault = New System.Windows.Forms.RadioButton
        CType(Me.nudValoreDa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbImmagineSelezionata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudValoreA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSelezionaImmagine
        '
        resources.ApplyResources(Me.btnSelezionaImmagine, "btnSelezionaImmagine")
        Me.btnSelezionaImmagine.ImageList = Me.il
        Me.btnSelezionaImmagine.Name = "btnSelezionaImmagine"
        Me.btnSelezionaImmagine.UseVisualStyleBackColor = True
        '
        'il
        '
        Me.il.ImageStream = CType(resources.GetObject("il.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.il.TransparentColor = System.Drawing.Color.Transparent
        Me.il.Images.SetKeyName(0, "delete")
        Me.il.Images.SetKeyName(1, "folder")
        '
        'btnRimuoviImmagine
        '
        resources.ApplyResources(Me.btnRimuoviImmagine, "btnRimuoviImmagine")
        Me.btnRimuoviImmagine.ImageList = Me.il
        Me.btnRimuoviImmagine.Name = "btnRimuoviImmagine"
        Me.btnRimuoviImmagine.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'nudValoreDa
        '
        Me.nudValoreDa.DecimalPlaces = 3
        resources.ApplyResources(Me.nudValoreDa, "nudValoreDa")
        Me.nudValoreDa.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.nudValoreDa.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.nudValoreDa.Name = "nudValoreDa"
        '
        'pbImmagineSelezionata
        '
        Me.pbImmagineSelezionata.BackColor = System.Drawing.Color.White
        Me.pbImmagineSelezionata.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.pbImmagineSelezionata, "pbImmagineSelezionata")
        Me.pbImmagineSelezionata.Name = "pbImmagineSelezionata"
        Me.pbImmagineSelezionata.TabStop = False
        '
        'nudValoreA
        '
        Me.nudValoreA.DecimalPlaces = 3
        resources.ApplyResources(Me.nudValoreA, "nudValoreA")
        Me.nudValoreA.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.nudValoreA.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        Me.nudValoreA.Name = "nudValoreA"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'rbDefault
        '
        resources.ApplyResources(Me.rbDefault, "rbDefault")
        Me.rbDefault.Name = "rbDefault"
        Me.rbDefault.TabStop = True
        Me.rbDefault.UseVisualStyleBackColor = True
        '
        'ctlSelezionaImmagine
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.rbDefault)
        Me.Controls.Add(Me.btnSelezionaImmagine)
        Me.Controls.Add(Me.btnRimuoviImmagine)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nudValoreA)
        Me.Controls.Add(Me.nudValoreDa)
        Me.Controls.Add(Me.pbImmagineSelezionata)
        Me.Name = "ctlSelezionaImmagine"
        CType(Me.nudValoreDa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbImmagineSelezionata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudValoreA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSelezionaImmagine As System.Windows.Forms.Button
    Friend WithEvents btnRimuoviImmagine As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudValoreDa As System.Windows.Forms.NumericUpDown
    Friend WithEvents pbImmagineSelezionata As System.Windows.Forms.PictureBox
    Friend WithEvents il As System.Windows.Forms.ImageList
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents nudValoreA As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rbDefault As System.Windows.Forms.RadioButton

End Class
End Namespace

Namespace ZNET.HTML
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZtoolbarModuli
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
    'Può essere modificata utilizzando Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZtoolbarModuli))
        Me.btnZDIN = New System.Windows.Forms.Button
        Me.btnZDOUT = New System.Windows.Forms.Button
        Me.btnZPID = New System.Windows.Forms.Button
        Me.btnZDAQ = New System.Windows.Forms.Button
        Me.btnZ10DIN = New System.Windows.Forms.Button
        Me.btnZ10DOUT = New System.Windows.Forms.Button
        Me.btnZ4RTD = New System.Windows.Forms.Button
        Me.btnZ4TC = New System.Windows.Forms.Button
        Me.btnZ8AI = New System.Windows.Forms.Button
        Me.btnZ3AO = New System.Windows.Forms.Button
        Me.btnZ4AI = New System.Windows.Forms.Button
        Me.btnZ3RTD = New System.Windows.Forms.Button
        Me.btnZDIO = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnZDIN
        '
        Me.btnZDIN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZDIN.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZDIN.Image = CType(resources.GetObject("btnZDIN.Image"), System.Drawing.Image)
        Me.btnZDIN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZDIN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZDIN.Location = New System.Drawing.Point(10, 5)
        Me.btnZDIN.Name = "btnZDIN"
        Me.btnZDIN.Size = New System.Drawing.Size(132, 22)
        Me.btnZDIN.TabIndex = 15
        Me.btnZDIN.Text = "Z-D-IN"
        '
        'btnZDOUT
        '
        Me.btnZDOUT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZDOUT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZDOUT.Image = CType(resources.GetObject("btnZDOUT.Image"), System.Drawing.Image)
        Me.btnZDOUT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZDOUT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZDOUT.Location = New System.Drawing.Point(10, 29)
        Me.btnZDOUT.Name = "btnZDOUT"
        Me.btnZDOUT.Size = New System.Drawing.Size(132, 22)
        Me.btnZDOUT.TabIndex = 16
        Me.btnZDOUT.Text = "Z-D-OUT"
        '
        'btnZPID
        '
        Me.btnZPID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZPID.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZPID.Image = CType(resources.GetObject("btnZPID.Image"), System.Drawing.Image)
        Me.btnZPID.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZPID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZPID.Location = New System.Drawing.Point(10, 53)
        Me.btnZPID.Name = "btnZPID"
        Me.btnZPID.Size = New System.Drawing.Size(132, 22)
        Me.btnZPID.TabIndex = 17
        Me.btnZPID.Text = "Z-PID"
        '
        'btnZDAQ
        '
        Me.btnZDAQ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZDAQ.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZDAQ.Image = CType(resources.GetObject("btnZDAQ.Image"), System.Drawing.Image)
        Me.btnZDAQ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZDAQ.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZDAQ.Location = New System.Drawing.Point(10, 77)
        Me.btnZDAQ.Name = "btnZDAQ"
        Me.btnZDAQ.Size = New System.Drawing.Size(132, 22)
        Me.btnZDAQ.TabIndex = 18
        Me.btnZDAQ.Text = "Z-DAQ"
        '
        'btnZ10DIN
        '
        Me.btnZ10DIN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZ10DIN.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZ10DIN.Image = CType(resources.GetObject("btnZ10DIN.Image"), System.Drawing.Image)
        Me.btnZ10DIN.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZ10DIN.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZ10DIN.Location = New System.Drawing.Point(10, 101)
        Me.btnZ10DIN.Name = "btnZ10DIN"
        Me.btnZ10DIN.Size = New System.Drawing.Size(132, 22)
        Me.btnZ10DIN.TabIndex = 19
        Me.btnZ10DIN.Text = "Z-10-D-IN"
        '
        'btnZ10DOUT
        '
        Me.btnZ10DOUT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZ10DOUT.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZ10DOUT.Image = CType(resources.GetObject("btnZ10DOUT.Image"), System.Drawing.Image)
        Me.btnZ10DOUT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZ10DOUT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZ10DOUT.Location = New System.Drawing.Point(10, 125)
        Me.btnZ10DOUT.Name = "btnZ10DOUT"
        Me.btnZ10DOUT.Size = New System.Drawing.Size(132, 22)
        Me.btnZ10DOUT.TabIndex = 20
        Me.btnZ10DOUT.Text = "Z-10-D-OUT"
        '
        'btnZ4RTD
        '
        Me.btnZ4RTD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZ4RTD.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZ4RTD.Image = CType(resources.GetObject("btnZ4RTD.Image"), System.Drawing.Image)
        Me.btnZ4RTD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZ4RTD.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZ4RTD.Location = New System.Drawing.Point(10, 149)
        Me.btnZ4RTD.Name = "btnZ4RTD"
        Me.btnZ4RTD.Size = New System.Drawing.Size(132, 22)
        Me.btnZ4RTD.TabIndex = 21
        Me.btnZ4RTD.Text = "Z-4-RTD"
        '
        'btnZ4TC
        '
        Me.btnZ4TC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZ4TC.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZ4TC.Image = CType(resources.GetObject("btnZ4TC.Image"), System.Drawing.Image)
        Me.btnZ4TC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZ4TC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZ4TC.Location = New System.Drawing.Point(10, 173)
        Me.btnZ4TC.Name = "btnZ4TC"
        Me.btnZ4TC.Size = New System.Drawing.Size(132, 22)
        Me.btnZ4TC.TabIndex = 22
        Me.btnZ4TC.Text = "Z-4-TC"
        '
        'btnZ8AI
        '
        Me.btnZ8AI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZ8AI.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZ8AI.Image = CType(resources.GetObject("btnZ8AI.Image"), System.Drawing.Image)
        Me.btnZ8AI.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZ8AI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZ8AI.Location = New System.Drawing.Point(10, 197)
        Me.btnZ8AI.Name = "btnZ8AI"
        Me.btnZ8AI.Size = New System.Drawing.Size(132, 22)
        Me.btnZ8AI.TabIndex = 23
        Me.btnZ8AI.Text = "Z-8-AI"
        '
        'btnZ3AO
        '
        Me.btnZ3AO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZ3AO.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZ3AO.Image = CType(resources.GetObject("btnZ3AO.Image"), System.Drawing.Image)
        Me.btnZ3AO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZ3AO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZ3AO.Location = New System.Drawing.Point(10, 221)
        Me.btnZ3AO.Name = "btnZ3AO"
        Me.btnZ3AO.Size = New System.Drawing.Size(132, 22)
        Me.btnZ3AO.TabIndex = 24
        Me.btnZ3AO.Text = "Z-3-AO"
        '
        'btnZ4AI
        '
        Me.btnZ4AI.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZ4AI.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZ4AI.Image = CType(resources.GetObject("btnZ4AI.Image"), System.Drawing.Image)
        Me.btnZ4AI.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZ4AI.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZ4AI.Location = New System.Drawing.Point(10, 245)
        Me.btnZ4AI.Name = "btnZ4AI"
        Me.btnZ4AI.Size = New System.Drawing.Size(132, 22)
        Me.btnZ4AI.TabIndex = 25
        Me.btnZ4AI.Text = "Z-4-AI"
        '
        'btnZ3RTD
        '
        Me.btnZ3RTD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZ3RTD.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZ3RTD.Image = CType(resources.GetObject("btnZ3RTD.Image"), System.Drawing.Image)
        Me.btnZ3RTD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZ3RTD.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZ3RTD.Location = New System.Drawing.Point(10, 269)
        Me.btnZ3RTD.Name = "btnZ3RTD"
        Me.btnZ3RTD.Size = New System.Drawing.Size(132, 22)
        Me.btnZ3RTD.TabIndex = 26
        Me.btnZ3RTD.Text = "Z-3-RTD"
        '
        'btnZDIO
        '
        Me.btnZDIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZDIO.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnZDIO.Image = CType(resources.GetObject("btnZDIO.Image"), System.Drawing.Image)
        Me.btnZDIO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZDIO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnZDIO.Location = New System.Drawing.Point(10, 293)
        Me.btnZDIO.Name = "btnZDIO"
        Me.btnZDIO.Size = New System.Drawing.Size(132, 22)
        Me.btnZDIO.TabIndex = 27
        Me.btnZDIO.Text = "Z-D-IO"
        '
        'ZtoolbarModuli
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.btnZDIO)
        Me.Controls.Add(Me.btnZ3RTD)
        Me.Controls.Add(Me.btnZ4AI)
        Me.Controls.Add(Me.btnZ3AO)
        Me.Controls.Add(Me.btnZ8AI)
        Me.Controls.Add(Me.btnZ4TC)
        Me.Controls.Add(Me.btnZ4RTD)
        Me.Controls.Add(Me.btnZ10DOUT)
        Me.Controls.Add(Me.btnZ10DIN)
        Me.Controls.Add(Me.btnZDAQ)
        Me.Controls.Add(Me.btnZPID)
        Me.Controls.Add(Me.btnZDOUT)
        Me.Controls.Add(Me.btnZDIN)
        Me.Name = "ZtoolbarModuli"
        Me.Size = New System.Drawing.Size(150, 323)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnZDIN As System.Windows.Forms.Button
    Friend WithEvents btnZDOUT As System.Windows.Forms.Button
    Friend WithEvents btnZPID As System.Windows.Forms.Button
    Friend WithEvents btnZDAQ As System.Windows.Forms.Button
    Friend WithEvents btnZ10DIN As System.Windows.Forms.Button
    Friend WithEvents btnZ10DOUT As System.Windows.Forms.Button
    Friend WithEvents btnZ4RTD As System.Windows.Forms.Button
    Friend WithEvents btnZ4TC As System.Windows.Forms.Button
    Friend WithEvents btnZ8AI As System.Windows.Forms.Button
    Friend WithEvents btnZ3AO As System.Windows.Forms.Button
    Friend WithEvents btnZ4AI As System.Windows.Forms.Button
    Friend WithEvents btnZ3RTD As System.Windows.Forms.Button
    Friend WithEvents btnZDIO As System.Windows.Forms.Button

End Class
End Namespace

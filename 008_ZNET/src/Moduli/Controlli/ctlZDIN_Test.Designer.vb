Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZDIN_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZDIN_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbIngressi = New System.Windows.Forms.GroupBox()
        Me.btnSend4 = New System.Windows.Forms.Button()
        Me.txtNewValueTot4 = New Landador.Controlli.NumericUpDownEx()
        Me.btnSend3 = New System.Windows.Forms.Button()
        Me.txtNewValueTot3 = New Landador.Controlli.NumericUpDownEx()
        Me.btnSend2 = New System.Windows.Forms.Button()
        Me.txtNewValueTot2 = New Landador.Controlli.NumericUpDownEx()
        Me.btnSend1 = New System.Windows.Forms.Button()
        Me.txtNewValueTot1 = New Landador.Controlli.NumericUpDownEx()
        Me.btnSend0 = New System.Windows.Forms.Button()
        Me.txtNewValueTot0 = New Landador.Controlli.NumericUpDownEx()
        Me.lblNewValueTot = New System.Windows.Forms.Label()
        Me.Ingresso5 = New ZNET.Controlli.CheckBoxONOFF()
        Me.Ingresso4 = New ZNET.Controlli.CheckBoxONOFF()
        Me.Ingresso3 = New ZNET.Controlli.CheckBoxONOFF()
        Me.Ingresso2 = New ZNET.Controlli.CheckBoxONOFF()
        Me.Ingresso1 = New ZNET.Controlli.CheckBoxONOFF()
        Me.Overflow5 = New ZNET.Controlli.Led()
        Me.Overflow4 = New ZNET.Controlli.Led()
        Me.Overflow3 = New ZNET.Controlli.Led()
        Me.Overflow2 = New ZNET.Controlli.Led()
        Me.Overflow1 = New ZNET.Controlli.Led()
        Me.lblTot5 = New System.Windows.Forms.Label()
        Me.lblTot4 = New System.Windows.Forms.Label()
        Me.lblTot3 = New System.Windows.Forms.Label()
        Me.lblTot2 = New System.Windows.Forms.Label()
        Me.lblTot1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnResetOverflow = New System.Windows.Forms.Button()
        Me.gbIngressi.SuspendLayout()
        CType(Me.txtNewValueTot4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewValueTot3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewValueTot2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewValueTot1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewValueTot0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkAggiorna
        '
        resources.ApplyResources(Me.chkAggiorna, "chkAggiorna")
        Me.chkAggiorna.Name = "chkAggiorna"
        Me.chkAggiorna.UseVisualStyleBackColor = True
        '
        'ps
        '
        resources.ApplyResources(Me.ps, "ps")
        Me.ps.AutoIncrement = False
        Me.ps.BehindTransistionSegmentIsActive = False
        Me.ps.Name = "ps"
        Me.ps.TransistionSegment = 5
        '
        'gbIngressi
        '
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Controls.Add(Me.btnSend4)
        Me.gbIngressi.Controls.Add(Me.txtNewValueTot4)
        Me.gbIngressi.Controls.Add(Me.btnSend3)
        Me.gbIngressi.Controls.Add(Me.txtNewValueTot3)
        Me.gbIngressi.Controls.Add(Me.btnSend2)
        Me.gbIngressi.Controls.Add(Me.txtNewValueTot2)
        Me.gbIngressi.Controls.Add(Me.btnSend1)
        Me.gbIngressi.Controls.Add(Me.txtNewValueTot1)
        Me.gbIngressi.Controls.Add(Me.btnSend0)
        Me.gbIngressi.Controls.Add(Me.txtNewValueTot0)
        Me.gbIngressi.Controls.Add(Me.lblNewValueTot)
        Me.gbIngressi.Controls.Add(Me.Ingresso5)
        Me.gbIngressi.Controls.Add(Me.Ingresso4)
        Me.gbIngressi.Controls.Add(Me.Ingresso3)
        Me.gbIngressi.Controls.Add(Me.Ingresso2)
        Me.gbIngressi.Controls.Add(Me.Ingresso1)
        Me.gbIngressi.Controls.Add(Me.Overflow5)
        Me.gbIngressi.Controls.Add(Me.Overflow4)
        Me.gbIngressi.Controls.Add(Me.Overflow3)
        Me.gbIngressi.Controls.Add(Me.Overflow2)
        Me.gbIngressi.Controls.Add(Me.Overflow1)
        Me.gbIngressi.Controls.Add(Me.lblTot5)
        Me.gbIngressi.Controls.Add(Me.lblTot4)
        Me.gbIngressi.Controls.Add(Me.lblTot3)
        Me.gbIngressi.Controls.Add(Me.lblTot2)
        Me.gbIngressi.Controls.Add(Me.lblTot1)
        Me.gbIngressi.Controls.Add(Me.Label10)
        Me.gbIngressi.Controls.Add(Me.Label9)
        Me.gbIngressi.Controls.Add(Me.Label8)
        Me.gbIngressi.Controls.Add(Me.Label7)
        Me.gbIngressi.Controls.Add(Me.Label5)
        Me.gbIngressi.Controls.Add(Me.Label6)
        Me.gbIngressi.Controls.Add(Me.Label4)
        Me.gbIngressi.Controls.Add(Me.Label3)
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'btnSend4
        '
        resources.ApplyResources(Me.btnSend4, "btnSend4")
        Me.btnSend4.Name = "btnSend4"
        Me.btnSend4.UseVisualStyleBackColor = True
        '
        'txtNewValueTot4
        '
        resources.ApplyResources(Me.txtNewValueTot4, "txtNewValueTot4")
        Me.txtNewValueTot4.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtNewValueTot4.Name = "txtNewValueTot4"
        '
        'btnSend3
        '
        resources.ApplyResources(Me.btnSend3, "btnSend3")
        Me.btnSend3.Name = "btnSend3"
        Me.btnSend3.UseVisualStyleBackColor = True
        '
        'txtNewValueTot3
        '
        resources.ApplyResources(Me.txtNewValueTot3, "txtNewValueTot3")
        Me.txtNewValueTot3.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtNewValueTot3.Name = "txtNewValueTot3"
        '
        'btnSend2
        '
        resources.ApplyResources(Me.btnSend2, "btnSend2")
        Me.btnSend2.Name = "btnSend2"
        Me.btnSend2.UseVisualStyleBackColor = True
        '
        'txtNewValueTot2
        '
        resources.ApplyResources(Me.txtNewValueTot2, "txtNewValueTot2")
        Me.txtNewValueTot2.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtNewValueTot2.Name = "txtNewValueTot2"
        '
        'btnSend1
        '
        resources.ApplyResources(Me.btnSend1, "btnSend1")
        Me.btnSend1.Name = "btnSend1"
        Me.btnSend1.UseVisualStyleBackColor = True
        '
        'txtNewValueTot1
        '
        resources.ApplyResources(Me.txtNewValueTot1, "txtNewValueTot1")
        Me.txtNewValueTot1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtNewValueTot1.Name = "txtNewValueTot1"
        '
        'btnSend0
        '
        resources.ApplyResources(Me.btnSend0, "btnSend0")
        Me.btnSend0.Name = "btnSend0"
        Me.btnSend0.UseVisualStyleBackColor = True
        '
        'txtNewValueTot0
        '
        resources.ApplyResources(Me.txtNewValueTot0, "txtNewValueTot0")
        Me.txtNewValueTot0.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtNewValueTot0.Name = "txtNewValueTot0"
        '
        'lblNewValueTot
        '
        resources.ApplyResources(Me.lblNewValueTot, "lblNewValueTot")
        Me.lblNewValueTot.Name = "lblNewValueTot"
        '
        'Ingresso5
        '
        resources.ApplyResources(Me.Ingresso5, "Ingresso5")
        Me.Ingresso5.BackColor = System.Drawing.Color.Silver
        Me.Ingresso5.Name = "Ingresso5"
        Me.Ingresso5.UseVisualStyleBackColor = False
        '
        'Ingresso4
        '
        resources.ApplyResources(Me.Ingresso4, "Ingresso4")
        Me.Ingresso4.BackColor = System.Drawing.Color.Silver
        Me.Ingresso4.Name = "Ingresso4"
        Me.Ingresso4.UseVisualStyleBackColor = False
        '
        'Ingresso3
        '
        resources.ApplyResources(Me.Ingresso3, "Ingresso3")
        Me.Ingresso3.BackColor = System.Drawing.Color.Silver
        Me.Ingresso3.Name = "Ingresso3"
        Me.Ingresso3.UseVisualStyleBackColor = False
        '
        'Ingresso2
        '
        resources.ApplyResources(Me.Ingresso2, "Ingresso2")
        Me.Ingresso2.BackColor = System.Drawing.Color.Silver
        Me.Ingresso2.Name = "Ingresso2"
        Me.Ingresso2.UseVisualStyleBackColor = False
        '
        'Ingresso1
        '
        resources.ApplyResources(Me.Ingresso1, "Ingresso1")
        Me.Ingresso1.BackColor = System.Drawing.Color.Silver
        Me.Ingresso1.Name = "Ingresso1"
        Me.Ingresso1.UseVisualStyleBackColor = False
        '
        'Overflow5
        '
        resources.ApplyResources(Me.Overflow5, "Overflow5")
        Me.Overflow5.Name = "Overflow5"
        '
        'Overflow4
        '
        resources.ApplyResources(Me.Overflow4, "Overflow4")
        Me.Overflow4.Name = "Overflow4"
        '
        'Overflow3
        '
        resources.ApplyResources(Me.Overflow3, "Overflow3")
        Me.Overflow3.Name = "Overflow3"
        '
        'Overflow2
        '
        resources.ApplyResources(Me.Overflow2, "Overflow2")
        Me.Overflow2.Name = "Overflow2"
        '
        'Overflow1
        '
        resources.ApplyResources(Me.Overflow1, "Overflow1")
        Me.Overflow1.Name = "Overflow1"
        '
        'lblTot5
        '
        resources.ApplyResources(Me.lblTot5, "lblTot5")
        Me.lblTot5.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTot5.Name = "lblTot5"
        '
        'lblTot4
        '
        resources.ApplyResources(Me.lblTot4, "lblTot4")
        Me.lblTot4.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTot4.Name = "lblTot4"
        '
        'lblTot3
        '
        resources.ApplyResources(Me.lblTot3, "lblTot3")
        Me.lblTot3.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTot3.Name = "lblTot3"
        '
        'lblTot2
        '
        resources.ApplyResources(Me.lblTot2, "lblTot2")
        Me.lblTot2.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTot2.Name = "lblTot2"
        '
        'lblTot1
        '
        resources.ApplyResources(Me.lblTot1, "lblTot1")
        Me.lblTot1.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTot1.Name = "lblTot1"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'btnResetOverflow
        '
        resources.ApplyResources(Me.btnResetOverflow, "btnResetOverflow")
        Me.btnResetOverflow.Name = "btnResetOverflow"
        Me.btnResetOverflow.UseVisualStyleBackColor = True
        '
        'ctlZDIN_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnResetOverflow)
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZDIN_Test"
        Me.gbIngressi.ResumeLayout(False)
        CType(Me.txtNewValueTot4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewValueTot3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewValueTot2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewValueTot1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewValueTot0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents Ingresso5 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Ingresso4 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Ingresso3 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Ingresso2 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Ingresso1 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Overflow5 As ZNET.Controlli.Led
    Friend WithEvents Overflow4 As ZNET.Controlli.Led
    Friend WithEvents Overflow3 As ZNET.Controlli.Led
    Friend WithEvents Overflow2 As ZNET.Controlli.Led
    Friend WithEvents Overflow1 As ZNET.Controlli.Led
    Friend WithEvents lblTot5 As System.Windows.Forms.Label
    Friend WithEvents lblTot4 As System.Windows.Forms.Label
    Friend WithEvents lblTot3 As System.Windows.Forms.Label
    Friend WithEvents lblTot2 As System.Windows.Forms.Label
    Friend WithEvents lblTot1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblNewValueTot As System.Windows.Forms.Label
    Protected WithEvents txtNewValueTot0 As Landador.Controlli.NumericUpDownEx
    Friend WithEvents btnSend4 As System.Windows.Forms.Button
    Protected WithEvents txtNewValueTot4 As Landador.Controlli.NumericUpDownEx
    Friend WithEvents btnSend3 As System.Windows.Forms.Button
    Protected WithEvents txtNewValueTot3 As Landador.Controlli.NumericUpDownEx
    Friend WithEvents btnSend2 As System.Windows.Forms.Button
    Protected WithEvents txtNewValueTot2 As Landador.Controlli.NumericUpDownEx
    Friend WithEvents btnSend1 As System.Windows.Forms.Button
    Protected WithEvents txtNewValueTot1 As Landador.Controlli.NumericUpDownEx
    Friend WithEvents btnSend0 As System.Windows.Forms.Button
    Friend WithEvents btnResetOverflow As System.Windows.Forms.Button

End Class
End Namespace

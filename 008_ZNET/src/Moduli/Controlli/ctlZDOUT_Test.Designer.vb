Imports ZNET.TestiNs

Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZDOUT_Test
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZDOUT_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Uscita5 = New ZNET.Controlli.CheckBoxONOFF()
        Me.Uscita4 = New ZNET.Controlli.CheckBoxONOFF()
        Me.Uscita3 = New ZNET.Controlli.CheckBoxONOFF()
        Me.Uscita2 = New ZNET.Controlli.CheckBoxONOFF()
        Me.Uscita1 = New ZNET.Controlli.CheckBoxONOFF()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkAggiorna
        '
        Me.chkAggiorna.AccessibleDescription = Nothing
        Me.chkAggiorna.AccessibleName = Nothing
        resources.ApplyResources(Me.chkAggiorna, "chkAggiorna")
        Me.chkAggiorna.BackgroundImage = Nothing
        Me.chkAggiorna.Font = Nothing
        Me.chkAggiorna.Name = "chkAggiorna"
        Me.chkAggiorna.UseVisualStyleBackColor = True
        '
        'ps
        '
        Me.ps.AccessibleDescription = Nothing
        Me.ps.AccessibleName = Nothing
        resources.ApplyResources(Me.ps, "ps")
        Me.ps.AutoIncrement = False
        Me.ps.BackgroundImage = Nothing
        Me.ps.BehindTransistionSegmentIsActive = False
        Me.ps.Font = Nothing
        Me.ps.Name = "ps"
        Me.ps.TransistionSegment = 5
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = Nothing
        Me.GroupBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackgroundImage = Nothing
        Me.GroupBox2.Controls.Add(Me.Uscita5)
        Me.GroupBox2.Controls.Add(Me.Uscita4)
        Me.GroupBox2.Controls.Add(Me.Uscita3)
        Me.GroupBox2.Controls.Add(Me.Uscita2)
        Me.GroupBox2.Controls.Add(Me.Uscita1)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Uscita5
        '
        Me.Uscita5.AccessibleDescription = Nothing
        Me.Uscita5.AccessibleName = Nothing
        resources.ApplyResources(Me.Uscita5, "Uscita5")
        Me.Uscita5.BackColor = System.Drawing.Color.Silver
        Me.Uscita5.BackgroundImage = Nothing
        Me.Uscita5.Name = "Uscita5"
        Me.Uscita5.UseVisualStyleBackColor = False
        '
        'Uscita4
        '
        Me.Uscita4.AccessibleDescription = Nothing
        Me.Uscita4.AccessibleName = Nothing
        resources.ApplyResources(Me.Uscita4, "Uscita4")
        Me.Uscita4.BackColor = System.Drawing.Color.Silver
        Me.Uscita4.BackgroundImage = Nothing
        Me.Uscita4.Name = "Uscita4"
        Me.Uscita4.UseVisualStyleBackColor = False
        '
        'Uscita3
        '
        Me.Uscita3.AccessibleDescription = Nothing
        Me.Uscita3.AccessibleName = Nothing
        resources.ApplyResources(Me.Uscita3, "Uscita3")
        Me.Uscita3.BackColor = System.Drawing.Color.Silver
        Me.Uscita3.BackgroundImage = Nothing
        Me.Uscita3.Name = "Uscita3"
        Me.Uscita3.UseVisualStyleBackColor = False
        '
        'Uscita2
        '
        Me.Uscita2.AccessibleDescription = Nothing
        Me.Uscita2.AccessibleName = Nothing
        resources.ApplyResources(Me.Uscita2, "Uscita2")
        Me.Uscita2.BackColor = System.Drawing.Color.Silver
        Me.Uscita2.BackgroundImage = Nothing
        Me.Uscita2.Name = "Uscita2"
        Me.Uscita2.UseVisualStyleBackColor = False
        '
        'Uscita1
        '
        Me.Uscita1.AccessibleDescription = Nothing
        Me.Uscita1.AccessibleName = Nothing
        resources.ApplyResources(Me.Uscita1, "Uscita1")
        Me.Uscita1.BackColor = System.Drawing.Color.Silver
        Me.Uscita1.BackgroundImage = Nothing
        Me.Uscita1.Name = "Uscita1"
        Me.Uscita1.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = Nothing
        Me.Label9.AccessibleName = Nothing
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Font = Nothing
        Me.Label9.Name = "Label9"
        '
        'Label10
        '
        Me.Label10.AccessibleDescription = Nothing
        Me.Label10.AccessibleName = Nothing
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Font = Nothing
        Me.Label10.Name = "Label10"
        '
        'Label14
        '
        Me.Label14.AccessibleDescription = Nothing
        Me.Label14.AccessibleName = Nothing
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Font = Nothing
        Me.Label14.Name = "Label14"
        '
        'Label15
        '
        Me.Label15.AccessibleDescription = Nothing
        Me.Label15.AccessibleName = Nothing
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Font = Nothing
        Me.Label15.Name = "Label15"
        '
        'Label16
        '
        Me.Label16.AccessibleDescription = Nothing
        Me.Label16.AccessibleName = Nothing
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Font = Nothing
        Me.Label16.Name = "Label16"
        '
        'ctlZDOUT_Test
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZDOUT_Test"
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Uscita5 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Uscita4 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Uscita3 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Uscita2 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Uscita1 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label

End Class
End Namespace

Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlTWS4_IO_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlTWS4_IO_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbDI = New System.Windows.Forms.GroupBox()
        Me.DI3 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDI3 = New System.Windows.Forms.Label()
        Me.DI2 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDI2 = New System.Windows.Forms.Label()
        Me.DI1 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDI1 = New System.Windows.Forms.Label()
        Me.DI0 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblStatoDI = New System.Windows.Forms.Label()
        Me.lblDI0 = New System.Windows.Forms.Label()
        Me.gbDO = New System.Windows.Forms.GroupBox()
        Me.DO3 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDO3 = New System.Windows.Forms.Label()
        Me.DO2 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDO2 = New System.Windows.Forms.Label()
        Me.DO1 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDO1 = New System.Windows.Forms.Label()
        Me.DO0 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblStatoDO = New System.Windows.Forms.Label()
        Me.lblDO0 = New System.Windows.Forms.Label()
        Me.gbDI.SuspendLayout()
        Me.gbDO.SuspendLayout()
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
        Me.ps.AutoIncrement = False
        Me.ps.BehindTransistionSegmentIsActive = False
        resources.ApplyResources(Me.ps, "ps")
        Me.ps.Name = "ps"
        Me.ps.TransistionSegment = 5
        '
        'gbDI
        '
        Me.gbDI.Controls.Add(Me.DI3)
        Me.gbDI.Controls.Add(Me.lblDI3)
        Me.gbDI.Controls.Add(Me.DI2)
        Me.gbDI.Controls.Add(Me.lblDI2)
        Me.gbDI.Controls.Add(Me.DI1)
        Me.gbDI.Controls.Add(Me.lblDI1)
        Me.gbDI.Controls.Add(Me.DI0)
        Me.gbDI.Controls.Add(Me.lblStatoDI)
        Me.gbDI.Controls.Add(Me.lblDI0)
        resources.ApplyResources(Me.gbDI, "gbDI")
        Me.gbDI.Name = "gbDI"
        Me.gbDI.TabStop = False
        '
        'DI3
        '
        resources.ApplyResources(Me.DI3, "DI3")
        Me.DI3.BackColor = System.Drawing.Color.Silver
        Me.DI3.Name = "DI3"
        Me.DI3.UseVisualStyleBackColor = False
        '
        'lblDI3
        '
        resources.ApplyResources(Me.lblDI3, "lblDI3")
        Me.lblDI3.Name = "lblDI3"
        '
        'DI2
        '
        resources.ApplyResources(Me.DI2, "DI2")
        Me.DI2.BackColor = System.Drawing.Color.Silver
        Me.DI2.Name = "DI2"
        Me.DI2.UseVisualStyleBackColor = False
        '
        'lblDI2
        '
        resources.ApplyResources(Me.lblDI2, "lblDI2")
        Me.lblDI2.Name = "lblDI2"
        '
        'DI1
        '
        resources.ApplyResources(Me.DI1, "DI1")
        Me.DI1.BackColor = System.Drawing.Color.Silver
        Me.DI1.Name = "DI1"
        Me.DI1.UseVisualStyleBackColor = False
        '
        'lblDI1
        '
        resources.ApplyResources(Me.lblDI1, "lblDI1")
        Me.lblDI1.Name = "lblDI1"
        '
        'DI0
        '
        resources.ApplyResources(Me.DI0, "DI0")
        Me.DI0.BackColor = System.Drawing.Color.Silver
        Me.DI0.Name = "DI0"
        Me.DI0.UseVisualStyleBackColor = False
        '
        'lblStatoDI
        '
        resources.ApplyResources(Me.lblStatoDI, "lblStatoDI")
        Me.lblStatoDI.Name = "lblStatoDI"
        '
        'lblDI0
        '
        resources.ApplyResources(Me.lblDI0, "lblDI0")
        Me.lblDI0.Name = "lblDI0"
        '
        'gbDO
        '
        Me.gbDO.Controls.Add(Me.DO3)
        Me.gbDO.Controls.Add(Me.lblDO3)
        Me.gbDO.Controls.Add(Me.DO2)
        Me.gbDO.Controls.Add(Me.lblDO2)
        Me.gbDO.Controls.Add(Me.DO1)
        Me.gbDO.Controls.Add(Me.lblDO1)
        Me.gbDO.Controls.Add(Me.DO0)
        Me.gbDO.Controls.Add(Me.lblStatoDO)
        Me.gbDO.Controls.Add(Me.lblDO0)
        resources.ApplyResources(Me.gbDO, "gbDO")
        Me.gbDO.Name = "gbDO"
        Me.gbDO.TabStop = False
        '
        'DO3
        '
        resources.ApplyResources(Me.DO3, "DO3")
        Me.DO3.BackColor = System.Drawing.Color.Silver
        Me.DO3.Name = "DO3"
        Me.DO3.UseVisualStyleBackColor = False
        '
        'lblDO3
        '
        resources.ApplyResources(Me.lblDO3, "lblDO3")
        Me.lblDO3.Name = "lblDO3"
        '
        'DO2
        '
        resources.ApplyResources(Me.DO2, "DO2")
        Me.DO2.BackColor = System.Drawing.Color.Gainsboro
        Me.DO2.Name = "DO2"
        Me.DO2.UseVisualStyleBackColor = False
        '
        'lblDO2
        '
        resources.ApplyResources(Me.lblDO2, "lblDO2")
        Me.lblDO2.Name = "lblDO2"
        '
        'DO1
        '
        resources.ApplyResources(Me.DO1, "DO1")
        Me.DO1.BackColor = System.Drawing.Color.Silver
        Me.DO1.Name = "DO1"
        Me.DO1.UseVisualStyleBackColor = False
        '
        'lblDO1
        '
        resources.ApplyResources(Me.lblDO1, "lblDO1")
        Me.lblDO1.Name = "lblDO1"
        '
        'DO0
        '
        resources.ApplyResources(Me.DO0, "DO0")
        Me.DO0.BackColor = System.Drawing.Color.Silver
        Me.DO0.Name = "DO0"
        Me.DO0.UseVisualStyleBackColor = False
        '
        'lblStatoDO
        '
        resources.ApplyResources(Me.lblStatoDO, "lblStatoDO")
        Me.lblStatoDO.Name = "lblStatoDO"
        '
        'lblDO0
        '
        resources.ApplyResources(Me.lblDO0, "lblDO0")
        Me.lblDO0.Name = "lblDO0"
        '
        'ctlTWS4_IO_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbDO)
        Me.Controls.Add(Me.gbDI)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlTWS4_IO_Test"
        Me.gbDI.ResumeLayout(False)
        Me.gbDO.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbDI As System.Windows.Forms.GroupBox
    Friend WithEvents lblStatoDI As System.Windows.Forms.Label
    Friend WithEvents lblDI0 As System.Windows.Forms.Label
    Friend WithEvents DI0 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents DI3 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI3 As System.Windows.Forms.Label
    Friend WithEvents DI2 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI2 As System.Windows.Forms.Label
    Friend WithEvents DI1 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI1 As System.Windows.Forms.Label
    Friend WithEvents gbDO As System.Windows.Forms.GroupBox
    Friend WithEvents DO3 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO3 As System.Windows.Forms.Label
    Friend WithEvents DO2 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO2 As System.Windows.Forms.Label
    Friend WithEvents DO1 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO1 As System.Windows.Forms.Label
    Friend WithEvents DO0 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblStatoDO As System.Windows.Forms.Label
    Friend WithEvents lblDO0 As System.Windows.Forms.Label

End Class
End Namespace

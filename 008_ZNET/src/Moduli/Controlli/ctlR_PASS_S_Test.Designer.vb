Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlR_PASS_S_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlR_PASS_S_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbDI = New System.Windows.Forms.GroupBox()
        Me.lblDI3 = New System.Windows.Forms.Label()
        Me.lblDI2 = New System.Windows.Forms.Label()
        Me.lblDI1 = New System.Windows.Forms.Label()
        Me.lblStatoDI = New System.Windows.Forms.Label()
        Me.lblDI0 = New System.Windows.Forms.Label()
        Me.gbDO = New System.Windows.Forms.GroupBox()
        Me.lblDO3 = New System.Windows.Forms.Label()
        Me.lblDO2 = New System.Windows.Forms.Label()
        Me.lblDO1 = New System.Windows.Forms.Label()
        Me.lblStatoDO = New System.Windows.Forms.Label()
        Me.lblDO0 = New System.Windows.Forms.Label()
        Me.gbAIN = New System.Windows.Forms.GroupBox()
        Me.txtAIN3 = New System.Windows.Forms.TextBox()
        Me.txtAIN2 = New System.Windows.Forms.TextBox()
        Me.txtAIN1 = New System.Windows.Forms.TextBox()
        Me.txtAIN0 = New System.Windows.Forms.TextBox()
        Me.lblAIN1 = New System.Windows.Forms.Label()
        Me.lblAIN1mV = New System.Windows.Forms.Label()
        Me.lblAIN1uA = New System.Windows.Forms.Label()
        Me.lblAIN2mV = New System.Windows.Forms.Label()
        Me.lblAIN2uA = New System.Windows.Forms.Label()
        Me.lblAIN2 = New System.Windows.Forms.Label()
        Me.DO3 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DO2 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DO1 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DO0 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI3 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI2 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI1 = New ZNET.Controlli.CheckBoxONOFF()
        Me.DI0 = New ZNET.Controlli.CheckBoxONOFF()
        Me.gbDI.SuspendLayout()
        Me.gbDO.SuspendLayout()
        Me.gbAIN.SuspendLayout()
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
        'lblDI3
        '
        resources.ApplyResources(Me.lblDI3, "lblDI3")
        Me.lblDI3.Name = "lblDI3"
        '
        'lblDI2
        '
        resources.ApplyResources(Me.lblDI2, "lblDI2")
        Me.lblDI2.Name = "lblDI2"
        '
        'lblDI1
        '
        resources.ApplyResources(Me.lblDI1, "lblDI1")
        Me.lblDI1.Name = "lblDI1"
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
        'lblDO3
        '
        resources.ApplyResources(Me.lblDO3, "lblDO3")
        Me.lblDO3.Name = "lblDO3"
        '
        'lblDO2
        '
        resources.ApplyResources(Me.lblDO2, "lblDO2")
        Me.lblDO2.Name = "lblDO2"
        '
        'lblDO1
        '
        resources.ApplyResources(Me.lblDO1, "lblDO1")
        Me.lblDO1.Name = "lblDO1"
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
        'gbAIN
        '
        Me.gbAIN.Controls.Add(Me.txtAIN3)
        Me.gbAIN.Controls.Add(Me.txtAIN2)
        Me.gbAIN.Controls.Add(Me.txtAIN1)
        Me.gbAIN.Controls.Add(Me.txtAIN0)
        Me.gbAIN.Controls.Add(Me.lblAIN1)
        Me.gbAIN.Controls.Add(Me.lblAIN1mV)
        Me.gbAIN.Controls.Add(Me.lblAIN1uA)
        Me.gbAIN.Controls.Add(Me.lblAIN2mV)
        Me.gbAIN.Controls.Add(Me.lblAIN2uA)
        Me.gbAIN.Controls.Add(Me.lblAIN2)
        resources.ApplyResources(Me.gbAIN, "gbAIN")
        Me.gbAIN.Name = "gbAIN"
        Me.gbAIN.TabStop = False
        '
        'txtAIN3
        '
        resources.ApplyResources(Me.txtAIN3, "txtAIN3")
        Me.txtAIN3.Name = "txtAIN3"
        Me.txtAIN3.ReadOnly = True
        '
        'txtAIN2
        '
        resources.ApplyResources(Me.txtAIN2, "txtAIN2")
        Me.txtAIN2.Name = "txtAIN2"
        Me.txtAIN2.ReadOnly = True
        '
        'txtAIN1
        '
        resources.ApplyResources(Me.txtAIN1, "txtAIN1")
        Me.txtAIN1.Name = "txtAIN1"
        Me.txtAIN1.ReadOnly = True
        '
        'txtAIN0
        '
        resources.ApplyResources(Me.txtAIN0, "txtAIN0")
        Me.txtAIN0.Name = "txtAIN0"
        Me.txtAIN0.ReadOnly = True
        '
        'lblAIN1
        '
        resources.ApplyResources(Me.lblAIN1, "lblAIN1")
        Me.lblAIN1.Name = "lblAIN1"
        '
        'lblAIN1mV
        '
        resources.ApplyResources(Me.lblAIN1mV, "lblAIN1mV")
        Me.lblAIN1mV.Name = "lblAIN1mV"
        '
        'lblAIN1uA
        '
        resources.ApplyResources(Me.lblAIN1uA, "lblAIN1uA")
        Me.lblAIN1uA.Name = "lblAIN1uA"
        '
        'lblAIN2mV
        '
        resources.ApplyResources(Me.lblAIN2mV, "lblAIN2mV")
        Me.lblAIN2mV.Name = "lblAIN2mV"
        '
        'lblAIN2uA
        '
        resources.ApplyResources(Me.lblAIN2uA, "lblAIN2uA")
        Me.lblAIN2uA.Name = "lblAIN2uA"
        '
        'lblAIN2
        '
        resources.ApplyResources(Me.lblAIN2, "lblAIN2")
        Me.lblAIN2.Name = "lblAIN2"
        '
        'DO3
        '
        resources.ApplyResources(Me.DO3, "DO3")
        Me.DO3.BackColor = System.Drawing.Color.Silver
        Me.DO3.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.DO3.Name = "DO3"
        Me.DO3.UseVisualStyleBackColor = False
        '
        'DO2
        '
        resources.ApplyResources(Me.DO2, "DO2")
        Me.DO2.BackColor = System.Drawing.Color.Silver
        Me.DO2.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.DO2.Name = "DO2"
        Me.DO2.UseVisualStyleBackColor = False
        '
        'DO1
        '
        resources.ApplyResources(Me.DO1, "DO1")
        Me.DO1.BackColor = System.Drawing.Color.Silver
        Me.DO1.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.DO1.Name = "DO1"
        Me.DO1.UseVisualStyleBackColor = False
        '
        'DO0
        '
        resources.ApplyResources(Me.DO0, "DO0")
        Me.DO0.BackColor = System.Drawing.Color.Silver
        Me.DO0.FlatAppearance.BorderColor = System.Drawing.SystemColors.ControlText
        Me.DO0.Name = "DO0"
        Me.DO0.UseVisualStyleBackColor = False
        '
        'DI3
        '
        resources.ApplyResources(Me.DI3, "DI3")
        Me.DI3.BackColor = System.Drawing.Color.Silver
        Me.DI3.Name = "DI3"
        Me.DI3.UseVisualStyleBackColor = False
        '
        'DI2
        '
        resources.ApplyResources(Me.DI2, "DI2")
        Me.DI2.BackColor = System.Drawing.Color.Silver
        Me.DI2.Name = "DI2"
        Me.DI2.UseVisualStyleBackColor = False
        '
        'DI1
        '
        resources.ApplyResources(Me.DI1, "DI1")
        Me.DI1.BackColor = System.Drawing.Color.Silver
        Me.DI1.Name = "DI1"
        Me.DI1.UseVisualStyleBackColor = False
        '
        'DI0
        '
        resources.ApplyResources(Me.DI0, "DI0")
        Me.DI0.BackColor = System.Drawing.Color.Silver
        Me.DI0.Name = "DI0"
        Me.DI0.UseVisualStyleBackColor = False
        '
        'ctlR_PASS_S_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbDO)
        Me.Controls.Add(Me.gbDI)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Controls.Add(Me.gbAIN)
        Me.Name = "ctlR_PASS_S_Test"
        Me.gbDI.ResumeLayout(False)
        Me.gbDO.ResumeLayout(False)
        Me.gbAIN.ResumeLayout(False)
        Me.gbAIN.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbDI As System.Windows.Forms.GroupBox
    Friend WithEvents lblStatoDI As System.Windows.Forms.Label
    Friend WithEvents lblDI0 As System.Windows.Forms.Label
    Friend WithEvents DI0 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents DI3 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI3 As Label
    Friend WithEvents DI2 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI2 As Label
    Friend WithEvents DI1 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI1 As Label
    Friend WithEvents gbDO As GroupBox
    Friend WithEvents DO3 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO3 As Label
    Friend WithEvents DO2 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO2 As Label
    Friend WithEvents DO1 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO1 As Label
    Friend WithEvents DO0 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblStatoDO As Label
    Friend WithEvents lblDO0 As Label
    Friend WithEvents gbAIN As GroupBox
    Friend WithEvents lblAIN1 As Label
    Friend WithEvents txtAIN3 As TextBox
    Friend WithEvents txtAIN2 As TextBox
    Friend WithEvents txtAIN1 As TextBox
    Friend WithEvents txtAIN0 As TextBox
    Friend WithEvents lblAIN1mV As Label
    Friend WithEvents lblAIN1uA As Label
    Friend WithEvents lblAIN2mV As Label
    Friend WithEvents lblAIN2uA As Label
    Friend WithEvents lblAIN2 As Label
End Class
End Namespace

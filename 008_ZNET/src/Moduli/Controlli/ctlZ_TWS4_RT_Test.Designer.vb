Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ_TWS4_RT_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ_TWS4_RT_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbDI = New System.Windows.Forms.GroupBox()
        Me.DI5 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDI5 = New System.Windows.Forms.Label()
        Me.DI4 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDI4 = New System.Windows.Forms.Label()
        Me.DI3 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDI3 = New System.Windows.Forms.Label()
        Me.DI2 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDI2 = New System.Windows.Forms.Label()
        Me.DI1 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDI1 = New System.Windows.Forms.Label()
        Me.DI0 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDI0 = New System.Windows.Forms.Label()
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
        Me.gbDO = New System.Windows.Forms.GroupBox()
        Me.DO5 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDO5 = New System.Windows.Forms.Label()
        Me.DO4 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDO4 = New System.Windows.Forms.Label()
        Me.DO3 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDO3 = New System.Windows.Forms.Label()
        Me.DO2 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDO2 = New System.Windows.Forms.Label()
        Me.DO1 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDO1 = New System.Windows.Forms.Label()
        Me.DO0 = New ZNET.Controlli.CheckBoxONOFF()
        Me.lblDO0 = New System.Windows.Forms.Label()
        Me.gbDI.SuspendLayout()
        Me.gbAIN.SuspendLayout()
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
        Me.gbDI.Controls.Add(Me.DI5)
        Me.gbDI.Controls.Add(Me.lblDI5)
        Me.gbDI.Controls.Add(Me.DI4)
        Me.gbDI.Controls.Add(Me.lblDI4)
        Me.gbDI.Controls.Add(Me.DI3)
        Me.gbDI.Controls.Add(Me.lblDI3)
        Me.gbDI.Controls.Add(Me.DI2)
        Me.gbDI.Controls.Add(Me.lblDI2)
        Me.gbDI.Controls.Add(Me.DI1)
        Me.gbDI.Controls.Add(Me.lblDI1)
        Me.gbDI.Controls.Add(Me.DI0)
        Me.gbDI.Controls.Add(Me.lblDI0)
        resources.ApplyResources(Me.gbDI, "gbDI")
        Me.gbDI.Name = "gbDI"
        Me.gbDI.TabStop = False
        '
        'DI5
        '
        resources.ApplyResources(Me.DI5, "DI5")
        Me.DI5.BackColor = System.Drawing.Color.Silver
        Me.DI5.Name = "DI5"
        Me.DI5.UseVisualStyleBackColor = False
        '
        'lblDI5
        '
        resources.ApplyResources(Me.lblDI5, "lblDI5")
        Me.lblDI5.Name = "lblDI5"
        '
        'DI4
        '
        resources.ApplyResources(Me.DI4, "DI4")
        Me.DI4.BackColor = System.Drawing.Color.Silver
        Me.DI4.Name = "DI4"
        Me.DI4.UseVisualStyleBackColor = False
        '
        'lblDI4
        '
        resources.ApplyResources(Me.lblDI4, "lblDI4")
        Me.lblDI4.Name = "lblDI4"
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
        'lblDI0
        '
        resources.ApplyResources(Me.lblDI0, "lblDI0")
        Me.lblDI0.Name = "lblDI0"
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
        'gbDO
        '
        Me.gbDO.Controls.Add(Me.DO5)
        Me.gbDO.Controls.Add(Me.lblDO5)
        Me.gbDO.Controls.Add(Me.DO4)
        Me.gbDO.Controls.Add(Me.lblDO4)
        Me.gbDO.Controls.Add(Me.DO3)
        Me.gbDO.Controls.Add(Me.lblDO3)
        Me.gbDO.Controls.Add(Me.DO2)
        Me.gbDO.Controls.Add(Me.lblDO2)
        Me.gbDO.Controls.Add(Me.DO1)
        Me.gbDO.Controls.Add(Me.lblDO1)
        Me.gbDO.Controls.Add(Me.DO0)
        Me.gbDO.Controls.Add(Me.lblDO0)
        resources.ApplyResources(Me.gbDO, "gbDO")
        Me.gbDO.Name = "gbDO"
        Me.gbDO.TabStop = False
        '
        'DO5
        '
        resources.ApplyResources(Me.DO5, "DO5")
        Me.DO5.BackColor = System.Drawing.Color.Silver
        Me.DO5.Name = "DO5"
        Me.DO5.UseVisualStyleBackColor = False
        '
        'lblDO5
        '
        resources.ApplyResources(Me.lblDO5, "lblDO5")
        Me.lblDO5.Name = "lblDO5"
        '
        'DO4
        '
        resources.ApplyResources(Me.DO4, "DO4")
        Me.DO4.BackColor = System.Drawing.Color.Silver
        Me.DO4.Name = "DO4"
        Me.DO4.UseVisualStyleBackColor = False
        '
        'lblDO4
        '
        resources.ApplyResources(Me.lblDO4, "lblDO4")
        Me.lblDO4.Name = "lblDO4"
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
        Me.DO2.BackColor = System.Drawing.Color.Silver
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
        'lblDO0
        '
        resources.ApplyResources(Me.lblDO0, "lblDO0")
        Me.lblDO0.Name = "lblDO0"
        '
        'ctlZ_TWS4_RT_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbDO)
        Me.Controls.Add(Me.gbAIN)
        Me.Controls.Add(Me.gbDI)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZ_TWS4_RT_Test"
        Me.gbDI.ResumeLayout(False)
        Me.gbAIN.ResumeLayout(False)
        Me.gbAIN.PerformLayout()
        Me.gbDO.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbDI As System.Windows.Forms.GroupBox
    Friend WithEvents lblDI0 As System.Windows.Forms.Label
    Friend WithEvents DI0 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents DI3 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI3 As System.Windows.Forms.Label
    Friend WithEvents DI2 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI2 As System.Windows.Forms.Label
    Friend WithEvents DI1 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI1 As System.Windows.Forms.Label
    Friend WithEvents DI5 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI5 As System.Windows.Forms.Label
    Friend WithEvents DI4 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDI4 As System.Windows.Forms.Label
    Friend WithEvents gbAIN As System.Windows.Forms.GroupBox
    Friend WithEvents txtAIN3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAIN2 As System.Windows.Forms.TextBox
    Friend WithEvents txtAIN1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAIN0 As System.Windows.Forms.TextBox
    Friend WithEvents lblAIN1 As System.Windows.Forms.Label
    Friend WithEvents lblAIN1mV As System.Windows.Forms.Label
    Friend WithEvents lblAIN1uA As System.Windows.Forms.Label
    Friend WithEvents lblAIN2mV As System.Windows.Forms.Label
    Friend WithEvents lblAIN2uA As System.Windows.Forms.Label
    Friend WithEvents lblAIN2 As System.Windows.Forms.Label
    Friend WithEvents gbDO As System.Windows.Forms.GroupBox
    Friend WithEvents DO5 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO5 As System.Windows.Forms.Label
    Friend WithEvents DO4 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO4 As System.Windows.Forms.Label
    Friend WithEvents DO3 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO3 As System.Windows.Forms.Label
    Friend WithEvents DO2 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO2 As System.Windows.Forms.Label
    Friend WithEvents DO1 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO1 As System.Windows.Forms.Label
    Friend WithEvents DO0 As ZNET.Controlli.CheckBoxONOFF
    Friend WithEvents lblDO0 As System.Windows.Forms.Label

End Class
End Namespace

Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ203_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ203_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbIngressi = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Led4 = New ZNET.Controlli.Led()
        Me.Led3 = New ZNET.Controlli.Led()
        Me.Led2 = New ZNET.Controlli.Led()
        Me.Led1 = New ZNET.Controlli.Led()
        Me.Led0 = New ZNET.Controlli.Led()
        Me.lblCosfInt = New System.Windows.Forms.Label()
        Me.lblWattInt = New System.Windows.Forms.Label()
        Me.lblVarInt = New System.Windows.Forms.Label()
        Me.lblIrmsInt = New System.Windows.Forms.Label()
        Me.lblVrmsInt = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.lblUdm1a = New System.Windows.Forms.Label()
        Me.lblUdm1 = New System.Windows.Forms.Label()
        Me.lblCosfFloat = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lblWattFloat = New System.Windows.Forms.Label()
        Me.lblFreqFloat = New System.Windows.Forms.Label()
        Me.lblVarFloat = New System.Windows.Forms.Label()
        Me.ledZeroCrossError = New ZNET.Controlli.Led()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ledSensoreGuasto = New ZNET.Controlli.Led()
        Me.lblIrmsFloat = New System.Windows.Forms.Label()
        Me.lblVrmsFloat = New System.Windows.Forms.Label()
        Me.gbIngressi.SuspendLayout()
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
        'gbIngressi
        '
        Me.gbIngressi.Controls.Add(Me.Label7)
        Me.gbIngressi.Controls.Add(Me.Label5)
        Me.gbIngressi.Controls.Add(Me.Led4)
        Me.gbIngressi.Controls.Add(Me.Led3)
        Me.gbIngressi.Controls.Add(Me.Led2)
        Me.gbIngressi.Controls.Add(Me.Led1)
        Me.gbIngressi.Controls.Add(Me.Led0)
        Me.gbIngressi.Controls.Add(Me.lblCosfInt)
        Me.gbIngressi.Controls.Add(Me.lblWattInt)
        Me.gbIngressi.Controls.Add(Me.lblVarInt)
        Me.gbIngressi.Controls.Add(Me.lblIrmsInt)
        Me.gbIngressi.Controls.Add(Me.lblVrmsInt)
        Me.gbIngressi.Controls.Add(Me.Label18)
        Me.gbIngressi.Controls.Add(Me.Label19)
        Me.gbIngressi.Controls.Add(Me.Label20)
        Me.gbIngressi.Controls.Add(Me.Label15)
        Me.gbIngressi.Controls.Add(Me.Label16)
        Me.gbIngressi.Controls.Add(Me.Label17)
        Me.gbIngressi.Controls.Add(Me.Label49)
        Me.gbIngressi.Controls.Add(Me.lblUdm1a)
        Me.gbIngressi.Controls.Add(Me.lblUdm1)
        Me.gbIngressi.Controls.Add(Me.lblCosfFloat)
        Me.gbIngressi.Controls.Add(Me.Label41)
        Me.gbIngressi.Controls.Add(Me.lblWattFloat)
        Me.gbIngressi.Controls.Add(Me.lblFreqFloat)
        Me.gbIngressi.Controls.Add(Me.lblVarFloat)
        Me.gbIngressi.Controls.Add(Me.ledZeroCrossError)
        Me.gbIngressi.Controls.Add(Me.Label2)
        Me.gbIngressi.Controls.Add(Me.Label6)
        Me.gbIngressi.Controls.Add(Me.Label1)
        Me.gbIngressi.Controls.Add(Me.Label21)
        Me.gbIngressi.Controls.Add(Me.ledSensoreGuasto)
        Me.gbIngressi.Controls.Add(Me.lblIrmsFloat)
        Me.gbIngressi.Controls.Add(Me.lblVrmsFloat)
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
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
        'Led4
        '
        resources.ApplyResources(Me.Led4, "Led4")
        Me.Led4.Name = "Led4"
        '
        'Led3
        '
        resources.ApplyResources(Me.Led3, "Led3")
        Me.Led3.Name = "Led3"
        '
        'Led2
        '
        resources.ApplyResources(Me.Led2, "Led2")
        Me.Led2.Name = "Led2"
        '
        'Led1
        '
        resources.ApplyResources(Me.Led1, "Led1")
        Me.Led1.Name = "Led1"
        '
        'Led0
        '
        resources.ApplyResources(Me.Led0, "Led0")
        Me.Led0.Name = "Led0"
        '
        'lblCosfInt
        '
        Me.lblCosfInt.BackColor = System.Drawing.SystemColors.Window
        Me.lblCosfInt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblCosfInt, "lblCosfInt")
        Me.lblCosfInt.Name = "lblCosfInt"
        '
        'lblWattInt
        '
        Me.lblWattInt.BackColor = System.Drawing.SystemColors.Window
        Me.lblWattInt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblWattInt, "lblWattInt")
        Me.lblWattInt.Name = "lblWattInt"
        '
        'lblVarInt
        '
        Me.lblVarInt.BackColor = System.Drawing.SystemColors.Window
        Me.lblVarInt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblVarInt, "lblVarInt")
        Me.lblVarInt.Name = "lblVarInt"
        '
        'lblIrmsInt
        '
        Me.lblIrmsInt.BackColor = System.Drawing.SystemColors.Window
        Me.lblIrmsInt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblIrmsInt, "lblIrmsInt")
        Me.lblIrmsInt.Name = "lblIrmsInt"
        '
        'lblVrmsInt
        '
        Me.lblVrmsInt.BackColor = System.Drawing.SystemColors.Window
        Me.lblVrmsInt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblVrmsInt, "lblVrmsInt")
        Me.lblVrmsInt.Name = "lblVrmsInt"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Name = "Label49"
        '
        'lblUdm1a
        '
        resources.ApplyResources(Me.lblUdm1a, "lblUdm1a")
        Me.lblUdm1a.Name = "lblUdm1a"
        '
        'lblUdm1
        '
        resources.ApplyResources(Me.lblUdm1, "lblUdm1")
        Me.lblUdm1.Name = "lblUdm1"
        '
        'lblCosfFloat
        '
        Me.lblCosfFloat.BackColor = System.Drawing.SystemColors.Window
        Me.lblCosfFloat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblCosfFloat, "lblCosfFloat")
        Me.lblCosfFloat.Name = "lblCosfFloat"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        '
        'lblWattFloat
        '
        Me.lblWattFloat.BackColor = System.Drawing.SystemColors.Window
        Me.lblWattFloat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblWattFloat, "lblWattFloat")
        Me.lblWattFloat.Name = "lblWattFloat"
        '
        'lblFreqFloat
        '
        Me.lblFreqFloat.BackColor = System.Drawing.SystemColors.Window
        Me.lblFreqFloat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblFreqFloat, "lblFreqFloat")
        Me.lblFreqFloat.Name = "lblFreqFloat"
        '
        'lblVarFloat
        '
        Me.lblVarFloat.BackColor = System.Drawing.SystemColors.Window
        Me.lblVarFloat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblVarFloat, "lblVarFloat")
        Me.lblVarFloat.Name = "lblVarFloat"
        '
        'ledZeroCrossError
        '
        resources.ApplyResources(Me.ledZeroCrossError, "ledZeroCrossError")
        Me.ledZeroCrossError.Name = "ledZeroCrossError"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'ledSensoreGuasto
        '
        resources.ApplyResources(Me.ledSensoreGuasto, "ledSensoreGuasto")
        Me.ledSensoreGuasto.Name = "ledSensoreGuasto"
        '
        'lblIrmsFloat
        '
        Me.lblIrmsFloat.BackColor = System.Drawing.SystemColors.Window
        Me.lblIrmsFloat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblIrmsFloat, "lblIrmsFloat")
        Me.lblIrmsFloat.Name = "lblIrmsFloat"
        '
        'lblVrmsFloat
        '
        Me.lblVrmsFloat.BackColor = System.Drawing.SystemColors.Window
        Me.lblVrmsFloat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblVrmsFloat, "lblVrmsFloat")
        Me.lblVrmsFloat.Name = "lblVrmsFloat"
        '
        'ctlZ203_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZ203_Test"
        Me.gbIngressi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Led4 As ZNET.Controlli.Led
    Friend WithEvents Led3 As ZNET.Controlli.Led
    Friend WithEvents Led2 As ZNET.Controlli.Led
    Friend WithEvents Led1 As ZNET.Controlli.Led
    Friend WithEvents Led0 As ZNET.Controlli.Led
    Friend WithEvents lblCosfInt As System.Windows.Forms.Label
    Friend WithEvents lblWattInt As System.Windows.Forms.Label
    Friend WithEvents lblVarInt As System.Windows.Forms.Label
    Friend WithEvents lblIrmsInt As System.Windows.Forms.Label
    Friend WithEvents lblVrmsInt As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents lblUdm1a As System.Windows.Forms.Label
    Friend WithEvents lblUdm1 As System.Windows.Forms.Label
    Friend WithEvents lblCosfFloat As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lblWattFloat As System.Windows.Forms.Label
    Friend WithEvents lblFreqFloat As System.Windows.Forms.Label
    Friend WithEvents lblVarFloat As System.Windows.Forms.Label
    Friend WithEvents ledZeroCrossError As ZNET.Controlli.Led
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ledSensoreGuasto As ZNET.Controlli.Led
    Friend WithEvents lblIrmsFloat As System.Windows.Forms.Label
    Friend WithEvents lblVrmsFloat As System.Windows.Forms.Label

End Class
End Namespace

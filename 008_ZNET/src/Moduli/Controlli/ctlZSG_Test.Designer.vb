Imports System.ComponentModel
Imports System.ComponentModel.Design
Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZSG_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZSG_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbIngressi = New System.Windows.Forms.GroupBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.gbSW = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblPesoNetto = New System.Windows.Forms.Label()
        Me.lblPesoNettoFL = New System.Windows.Forms.Label()
        Me.ledSuperamentoSoglia = New ZNET.Controlli.Led()
        Me.sw2_7 = New ZNET.Controlli.ctlDipSwitch()
        Me.sw2_6 = New ZNET.Controlli.ctlDipSwitch()
        Me.sw2_5 = New ZNET.Controlli.ctlDipSwitch()
        Me.sw2_4 = New ZNET.Controlli.ctlDipSwitch()
        Me.sw2_3 = New ZNET.Controlli.ctlDipSwitch()
        Me.sw2_2 = New ZNET.Controlli.ctlDipSwitch()
        Me.sw2_1 = New ZNET.Controlli.ctlDipSwitch()
        Me.sw2_0 = New ZNET.Controlli.ctlDipSwitch()
        Me.sw1_7 = New ZNET.Controlli.ctlDipSwitch()
        Me.sw1_6 = New ZNET.Controlli.ctlDipSwitch()
        Me.sw1_5 = New ZNET.Controlli.ctlDipSwitch()
        Me.sw1_4 = New ZNET.Controlli.ctlDipSwitch()
        Me.sw1_3 = New ZNET.Controlli.ctlDipSwitch()
        Me.sw1_2 = New ZNET.Controlli.ctlDipSwitch()
        Me.sw1_1 = New ZNET.Controlli.ctlDipSwitch()
        Me.sw1_0 = New ZNET.Controlli.ctlDipSwitch()
        Me.ledPesataMaggioreFondoScala = New ZNET.Controlli.Led()
        Me.ledPesataLordaMinoreTara = New ZNET.Controlli.Led()
        Me.ledPesataStabile = New ZNET.Controlli.Led()
        Me.btnOfflineTest = New System.Windows.Forms.Button()
        Me.gbIngressi.SuspendLayout()
        Me.gbSW.SuspendLayout()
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
        Me.gbIngressi.Controls.Add(Me.ledSuperamentoSoglia)
        Me.gbIngressi.Controls.Add(Me.Label25)
        Me.gbIngressi.Controls.Add(Me.gbSW)
        Me.gbIngressi.Controls.Add(Me.ledPesataMaggioreFondoScala)
        Me.gbIngressi.Controls.Add(Me.Label14)
        Me.gbIngressi.Controls.Add(Me.ledPesataLordaMinoreTara)
        Me.gbIngressi.Controls.Add(Me.Label2)
        Me.gbIngressi.Controls.Add(Me.Label6)
        Me.gbIngressi.Controls.Add(Me.Label1)
        Me.gbIngressi.Controls.Add(Me.Label21)
        Me.gbIngressi.Controls.Add(Me.ledPesataStabile)
        Me.gbIngressi.Controls.Add(Me.lblPesoNetto)
        Me.gbIngressi.Controls.Add(Me.lblPesoNettoFL)
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'gbSW
        '
        Me.gbSW.Controls.Add(Me.sw2_7)
        Me.gbSW.Controls.Add(Me.sw2_6)
        Me.gbSW.Controls.Add(Me.sw2_5)
        Me.gbSW.Controls.Add(Me.sw2_4)
        Me.gbSW.Controls.Add(Me.sw2_3)
        Me.gbSW.Controls.Add(Me.sw2_2)
        Me.gbSW.Controls.Add(Me.sw2_1)
        Me.gbSW.Controls.Add(Me.sw2_0)
        Me.gbSW.Controls.Add(Me.Label20)
        Me.gbSW.Controls.Add(Me.sw1_7)
        Me.gbSW.Controls.Add(Me.sw1_6)
        Me.gbSW.Controls.Add(Me.sw1_5)
        Me.gbSW.Controls.Add(Me.sw1_4)
        Me.gbSW.Controls.Add(Me.sw1_3)
        Me.gbSW.Controls.Add(Me.sw1_2)
        Me.gbSW.Controls.Add(Me.sw1_1)
        Me.gbSW.Controls.Add(Me.sw1_0)
        Me.gbSW.Controls.Add(Me.Label16)
        Me.gbSW.Controls.Add(Me.Label43)
        resources.ApplyResources(Me.gbSW, "gbSW")
        Me.gbSW.Name = "gbSW"
        Me.gbSW.TabStop = False
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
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
        'lblPesoNetto
        '
        Me.lblPesoNetto.BackColor = System.Drawing.SystemColors.Window
        Me.lblPesoNetto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblPesoNetto, "lblPesoNetto")
        Me.lblPesoNetto.Name = "lblPesoNetto"
        '
        'lblPesoNettoFL
        '
        Me.lblPesoNettoFL.BackColor = System.Drawing.SystemColors.Window
        Me.lblPesoNettoFL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblPesoNettoFL, "lblPesoNettoFL")
        Me.lblPesoNettoFL.Name = "lblPesoNettoFL"
        '
        'ledSuperamentoSoglia
        '
        Me.ledSuperamentoSoglia.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledSuperamentoSoglia, "ledSuperamentoSoglia")
        Me.ledSuperamentoSoglia.Name = "ledSuperamentoSoglia"
        '
        'sw2_7
        '
        resources.ApplyResources(Me.sw2_7, "sw2_7")
        Me.sw2_7.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw2_7.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw2_7.Name = "sw2_7"
        Me.sw2_7.Num = ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_8
        '
        'sw2_6
        '
        resources.ApplyResources(Me.sw2_6, "sw2_6")
        Me.sw2_6.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw2_6.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw2_6.Name = "sw2_6"
        Me.sw2_6.Num = ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_7
        '
        'sw2_5
        '
        resources.ApplyResources(Me.sw2_5, "sw2_5")
        Me.sw2_5.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw2_5.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw2_5.Name = "sw2_5"
        Me.sw2_5.Num = ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_6
        '
        'sw2_4
        '
        resources.ApplyResources(Me.sw2_4, "sw2_4")
        Me.sw2_4.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw2_4.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw2_4.Name = "sw2_4"
        Me.sw2_4.Num = ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_5
        '
        'sw2_3
        '
        resources.ApplyResources(Me.sw2_3, "sw2_3")
        Me.sw2_3.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw2_3.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw2_3.Name = "sw2_3"
        Me.sw2_3.Num = ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_4
        '
        'sw2_2
        '
        resources.ApplyResources(Me.sw2_2, "sw2_2")
        Me.sw2_2.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw2_2.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw2_2.Name = "sw2_2"
        Me.sw2_2.Num = ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_3
        '
        'sw2_1
        '
        resources.ApplyResources(Me.sw2_1, "sw2_1")
        Me.sw2_1.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw2_1.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw2_1.Name = "sw2_1"
        Me.sw2_1.Num = ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_2
        '
        'sw2_0
        '
        resources.ApplyResources(Me.sw2_0, "sw2_0")
        Me.sw2_0.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw2_0.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw2_0.Name = "sw2_0"
        Me.sw2_0.Num = ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_1
        '
        'sw1_7
        '
        resources.ApplyResources(Me.sw1_7, "sw1_7")
        Me.sw1_7.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw1_7.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw1_7.Name = "sw1_7"
        Me.sw1_7.Num = ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_8
        '
        'sw1_6
        '
        resources.ApplyResources(Me.sw1_6, "sw1_6")
        Me.sw1_6.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw1_6.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw1_6.Name = "sw1_6"
        Me.sw1_6.Num = ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_7
        '
        'sw1_5
        '
        resources.ApplyResources(Me.sw1_5, "sw1_5")
        Me.sw1_5.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw1_5.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw1_5.Name = "sw1_5"
        Me.sw1_5.Num = ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_6
        '
        'sw1_4
        '
        resources.ApplyResources(Me.sw1_4, "sw1_4")
        Me.sw1_4.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw1_4.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw1_4.Name = "sw1_4"
        Me.sw1_4.Num = ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_5
        '
        'sw1_3
        '
        resources.ApplyResources(Me.sw1_3, "sw1_3")
        Me.sw1_3.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw1_3.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw1_3.Name = "sw1_3"
        Me.sw1_3.Num = ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_4
        '
        'sw1_2
        '
        resources.ApplyResources(Me.sw1_2, "sw1_2")
        Me.sw1_2.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw1_2.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw1_2.Name = "sw1_2"
        Me.sw1_2.Num = ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_3
        '
        'sw1_1
        '
        resources.ApplyResources(Me.sw1_1, "sw1_1")
        Me.sw1_1.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw1_1.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw1_1.Name = "sw1_1"
        Me.sw1_1.Num = ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_2
        '
        'sw1_0
        '
        resources.ApplyResources(Me.sw1_0, "sw1_0")
        Me.sw1_0.MaximumSize = New System.Drawing.Size(16, 45)
        Me.sw1_0.MinimumSize = New System.Drawing.Size(16, 45)
        Me.sw1_0.Name = "sw1_0"
        Me.sw1_0.Num = ZNET.Controlli.ctlDipSwitch.DIP_Number.Nr_1
        '
        'ledPesataMaggioreFondoScala
        '
        Me.ledPesataMaggioreFondoScala.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledPesataMaggioreFondoScala, "ledPesataMaggioreFondoScala")
        Me.ledPesataMaggioreFondoScala.Name = "ledPesataMaggioreFondoScala"
        '
        'ledPesataLordaMinoreTara
        '
        Me.ledPesataLordaMinoreTara.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledPesataLordaMinoreTara, "ledPesataLordaMinoreTara")
        Me.ledPesataLordaMinoreTara.Name = "ledPesataLordaMinoreTara"
        '
        'ledPesataStabile
        '
        Me.ledPesataStabile.Colore = System.Drawing.SystemColors.Control
        resources.ApplyResources(Me.ledPesataStabile, "ledPesataStabile")
        Me.ledPesataStabile.Name = "ledPesataStabile"
        '
        'btnOfflineTest
        '
        resources.ApplyResources(Me.btnOfflineTest, "btnOfflineTest")
        Me.btnOfflineTest.Name = "btnOfflineTest"
        Me.btnOfflineTest.UseVisualStyleBackColor = True
        '
        'ctlZSG_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnOfflineTest)
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZSG_Test"
        Me.gbIngressi.ResumeLayout(False)
        Me.gbSW.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents ledSuperamentoSoglia As ZNET.Controlli.Led
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents gbSW As System.Windows.Forms.GroupBox
    Friend WithEvents sw2_7 As ZNET.Controlli.ctlDipSwitch
    Friend WithEvents sw2_6 As ZNET.Controlli.ctlDipSwitch
    Friend WithEvents sw2_5 As ZNET.Controlli.ctlDipSwitch
    Friend WithEvents sw2_4 As ZNET.Controlli.ctlDipSwitch
    Friend WithEvents sw2_3 As ZNET.Controlli.ctlDipSwitch
    Friend WithEvents sw2_2 As ZNET.Controlli.ctlDipSwitch
    Friend WithEvents sw2_1 As ZNET.Controlli.ctlDipSwitch
    Friend WithEvents sw2_0 As ZNET.Controlli.ctlDipSwitch
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents sw1_7 As ZNET.Controlli.ctlDipSwitch
    Friend WithEvents sw1_6 As ZNET.Controlli.ctlDipSwitch
    Friend WithEvents sw1_5 As ZNET.Controlli.ctlDipSwitch
    Friend WithEvents sw1_4 As ZNET.Controlli.ctlDipSwitch
    Friend WithEvents sw1_3 As ZNET.Controlli.ctlDipSwitch
    Friend WithEvents sw1_2 As ZNET.Controlli.ctlDipSwitch
    Friend WithEvents sw1_1 As ZNET.Controlli.ctlDipSwitch
    Friend WithEvents sw1_0 As ZNET.Controlli.ctlDipSwitch
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents ledPesataMaggioreFondoScala As ZNET.Controlli.Led
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ledPesataLordaMinoreTara As ZNET.Controlli.Led
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ledPesataStabile As ZNET.Controlli.Led
    Friend WithEvents lblPesoNetto As System.Windows.Forms.Label
    Friend WithEvents lblPesoNettoFL As System.Windows.Forms.Label
    Friend WithEvents btnOfflineTest As Button
End Class
End Namespace

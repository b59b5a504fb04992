Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctlZ10DIN_HW2_Test
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ10DIN_HW2_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbIngressi = New System.Windows.Forms.GroupBox()
        Me.LbTOFFVal10 = New System.Windows.Forms.Label()
        Me.LbTOFFVal9 = New System.Windows.Forms.Label()
        Me.LbTOFFVal8 = New System.Windows.Forms.Label()
        Me.LbTOFFVal7 = New System.Windows.Forms.Label()
        Me.LbTOFFVal6 = New System.Windows.Forms.Label()
        Me.LbTOFFVal5 = New System.Windows.Forms.Label()
        Me.LbTOFFVal4 = New System.Windows.Forms.Label()
        Me.LbTOFFVal3 = New System.Windows.Forms.Label()
        Me.LbTOFFVal2 = New System.Windows.Forms.Label()
        Me.LbTOFFVal1 = New System.Windows.Forms.Label()
        Me.LbTONVal10 = New System.Windows.Forms.Label()
        Me.LbTONVal9 = New System.Windows.Forms.Label()
        Me.LbTONVal8 = New System.Windows.Forms.Label()
        Me.LbTONVal7 = New System.Windows.Forms.Label()
        Me.LbTONVal6 = New System.Windows.Forms.Label()
        Me.LbTONVal5 = New System.Windows.Forms.Label()
        Me.LbTONVal4 = New System.Windows.Forms.Label()
        Me.LbTONVal3 = New System.Windows.Forms.Label()
        Me.LbTONVal2 = New System.Windows.Forms.Label()
        Me.LbTONVal1 = New System.Windows.Forms.Label()
        Me.LbFrequencyVal10 = New System.Windows.Forms.Label()
        Me.LbFrequencyVal9 = New System.Windows.Forms.Label()
        Me.LbFrequencyVal8 = New System.Windows.Forms.Label()
        Me.LbFrequencyVal7 = New System.Windows.Forms.Label()
        Me.LbFrequencyVal6 = New System.Windows.Forms.Label()
        Me.LbFrequencyVal5 = New System.Windows.Forms.Label()
        Me.LbFrequencyVal4 = New System.Windows.Forms.Label()
        Me.LbFrequencyVal3 = New System.Windows.Forms.Label()
        Me.LbFrequencyVal2 = New System.Windows.Forms.Label()
        Me.LbFrequencyVal1 = New System.Windows.Forms.Label()
        Me.LbPeriodLowUms10 = New System.Windows.Forms.Label()
        Me.LbPeriodLowUms9 = New System.Windows.Forms.Label()
        Me.LbPeriodLowUms8 = New System.Windows.Forms.Label()
        Me.LbPeriodLowUms7 = New System.Windows.Forms.Label()
        Me.LbPeriodLowUms6 = New System.Windows.Forms.Label()
        Me.LbPeriodLowUms5 = New System.Windows.Forms.Label()
        Me.LbPeriodLowUms4 = New System.Windows.Forms.Label()
        Me.LbPeriodLowUms3 = New System.Windows.Forms.Label()
        Me.LbPeriodLowUms2 = New System.Windows.Forms.Label()
        Me.LbPeriodLowUms1 = New System.Windows.Forms.Label()
        Me.LbPeriodHighUms10 = New System.Windows.Forms.Label()
        Me.LbPeriodHighUms9 = New System.Windows.Forms.Label()
        Me.LbPeriodHighUms8 = New System.Windows.Forms.Label()
        Me.LbPeriodHighUms7 = New System.Windows.Forms.Label()
        Me.LbPeriodHighUms6 = New System.Windows.Forms.Label()
        Me.LbPeriodHighUms5 = New System.Windows.Forms.Label()
        Me.LbPeriodHighUms4 = New System.Windows.Forms.Label()
        Me.LbPeriodHighUms3 = New System.Windows.Forms.Label()
        Me.LbPeriodHighUms2 = New System.Windows.Forms.Label()
        Me.LbPeriodHighUms1 = New System.Windows.Forms.Label()
        Me.LbFrequencyUms10 = New System.Windows.Forms.Label()
        Me.LbFrequencyUms9 = New System.Windows.Forms.Label()
        Me.LbFrequencyUms8 = New System.Windows.Forms.Label()
        Me.LbFrequencyUms7 = New System.Windows.Forms.Label()
        Me.LbFrequencyUms6 = New System.Windows.Forms.Label()
        Me.LbFrequencyUms5 = New System.Windows.Forms.Label()
        Me.LbFrequencyUms4 = New System.Windows.Forms.Label()
        Me.LbFrequencyUms3 = New System.Windows.Forms.Label()
        Me.LbFrequencyUms2 = New System.Windows.Forms.Label()
        Me.LbFrequencyUms1 = New System.Windows.Forms.Label()
        Me.LbPeriodLow10 = New System.Windows.Forms.Label()
        Me.LbPeriodLow9 = New System.Windows.Forms.Label()
        Me.LbPeriodLow8 = New System.Windows.Forms.Label()
        Me.LbPeriodLow7 = New System.Windows.Forms.Label()
        Me.LbPeriodLow6 = New System.Windows.Forms.Label()
        Me.LbPeriodLow5 = New System.Windows.Forms.Label()
        Me.LbPeriodLow4 = New System.Windows.Forms.Label()
        Me.LbPeriodLow3 = New System.Windows.Forms.Label()
        Me.LbPeriodLow2 = New System.Windows.Forms.Label()
        Me.LbPeriodLow1 = New System.Windows.Forms.Label()
        Me.LbPeriodHigh10 = New System.Windows.Forms.Label()
        Me.LbPeriodHigh9 = New System.Windows.Forms.Label()
        Me.LbPeriodHigh8 = New System.Windows.Forms.Label()
        Me.LbPeriodHigh7 = New System.Windows.Forms.Label()
        Me.LbPeriodHigh6 = New System.Windows.Forms.Label()
        Me.LbPeriodHigh5 = New System.Windows.Forms.Label()
        Me.LbPeriodHigh4 = New System.Windows.Forms.Label()
        Me.LbPeriodHigh3 = New System.Windows.Forms.Label()
        Me.LbPeriodHigh2 = New System.Windows.Forms.Label()
        Me.LbPeriodHigh1 = New System.Windows.Forms.Label()
        Me.LbFrequency10 = New System.Windows.Forms.Label()
        Me.LbFrequency9 = New System.Windows.Forms.Label()
        Me.LbFrequency8 = New System.Windows.Forms.Label()
        Me.LbFrequency7 = New System.Windows.Forms.Label()
        Me.LbFrequency6 = New System.Windows.Forms.Label()
        Me.LbFrequency5 = New System.Windows.Forms.Label()
        Me.LbFrequency4 = New System.Windows.Forms.Label()
        Me.LbFrequency3 = New System.Windows.Forms.Label()
        Me.LbFrequency2 = New System.Windows.Forms.Label()
        Me.LbFrequency1 = New System.Windows.Forms.Label()
        Me.btnSend9 = New System.Windows.Forms.Button()
        Me.txtNewValueTot9 = New Landador.Controlli.NumericUpDownEx()
        Me.btnSend8 = New System.Windows.Forms.Button()
        Me.txtNewValueTot8 = New Landador.Controlli.NumericUpDownEx()
        Me.btnSend7 = New System.Windows.Forms.Button()
        Me.txtNewValueTot7 = New Landador.Controlli.NumericUpDownEx()
        Me.btnSend6 = New System.Windows.Forms.Button()
        Me.txtNewValueTot6 = New Landador.Controlli.NumericUpDownEx()
        Me.btnSend5 = New System.Windows.Forms.Button()
        Me.txtNewValueTot5 = New Landador.Controlli.NumericUpDownEx()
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
        Me.lblNewValueCount = New System.Windows.Forms.Label()
        Me.lblTot10 = New System.Windows.Forms.Label()
        Me.lblTot9 = New System.Windows.Forms.Label()
        Me.lblTot8 = New System.Windows.Forms.Label()
        Me.lblTot7 = New System.Windows.Forms.Label()
        Me.lblTot6 = New System.Windows.Forms.Label()
        Me.lblValore10 = New System.Windows.Forms.Label()
        Me.lblValore9 = New System.Windows.Forms.Label()
        Me.lblValore8 = New System.Windows.Forms.Label()
        Me.lblValore7 = New System.Windows.Forms.Label()
        Me.lblValore6 = New System.Windows.Forms.Label()
        Me.LbIngresso10 = New System.Windows.Forms.Label()
        Me.LbIngresso9 = New System.Windows.Forms.Label()
        Me.LbIngresso8 = New System.Windows.Forms.Label()
        Me.LbIngresso7 = New System.Windows.Forms.Label()
        Me.LbIngresso6 = New System.Windows.Forms.Label()
        Me.lblTot5 = New System.Windows.Forms.Label()
        Me.lblTot4 = New System.Windows.Forms.Label()
        Me.lblTot3 = New System.Windows.Forms.Label()
        Me.lblTot2 = New System.Windows.Forms.Label()
        Me.lblTot1 = New System.Windows.Forms.Label()
        Me.lblValore5 = New System.Windows.Forms.Label()
        Me.lblValore4 = New System.Windows.Forms.Label()
        Me.lblValore3 = New System.Windows.Forms.Label()
        Me.lblValore2 = New System.Windows.Forms.Label()
        Me.lblValore1 = New System.Windows.Forms.Label()
        Me.LbContatori = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LbIngresso5 = New System.Windows.Forms.Label()
        Me.LbIngresso4 = New System.Windows.Forms.Label()
        Me.LbIngresso3 = New System.Windows.Forms.Label()
        Me.LbIngresso2 = New System.Windows.Forms.Label()
        Me.LbIngresso1 = New System.Windows.Forms.Label()
        Me.gbIngressi.SuspendLayout()
        CType(Me.txtNewValueTot9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewValueTot8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewValueTot7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewValueTot6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewValueTot5, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ps.AutoIncrement = False
        Me.ps.BehindTransistionSegmentIsActive = False
        resources.ApplyResources(Me.ps, "ps")
        Me.ps.Name = "ps"
        Me.ps.TransistionSegment = 5
        '
        'gbIngressi
        '
        Me.gbIngressi.Controls.Add(Me.LbTOFFVal10)
        Me.gbIngressi.Controls.Add(Me.LbTOFFVal9)
        Me.gbIngressi.Controls.Add(Me.LbTOFFVal8)
        Me.gbIngressi.Controls.Add(Me.LbTOFFVal7)
        Me.gbIngressi.Controls.Add(Me.LbTOFFVal6)
        Me.gbIngressi.Controls.Add(Me.LbTOFFVal5)
        Me.gbIngressi.Controls.Add(Me.LbTOFFVal4)
        Me.gbIngressi.Controls.Add(Me.LbTOFFVal3)
        Me.gbIngressi.Controls.Add(Me.LbTOFFVal2)
        Me.gbIngressi.Controls.Add(Me.LbTOFFVal1)
        Me.gbIngressi.Controls.Add(Me.LbTONVal10)
        Me.gbIngressi.Controls.Add(Me.LbTONVal9)
        Me.gbIngressi.Controls.Add(Me.LbTONVal8)
        Me.gbIngressi.Controls.Add(Me.LbTONVal7)
        Me.gbIngressi.Controls.Add(Me.LbTONVal6)
        Me.gbIngressi.Controls.Add(Me.LbTONVal5)
        Me.gbIngressi.Controls.Add(Me.LbTONVal4)
        Me.gbIngressi.Controls.Add(Me.LbTONVal3)
        Me.gbIngressi.Controls.Add(Me.LbTONVal2)
        Me.gbIngressi.Controls.Add(Me.LbTONVal1)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyVal10)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyVal9)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyVal8)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyVal7)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyVal6)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyVal5)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyVal4)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyVal3)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyVal2)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyVal1)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLowUms10)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLowUms9)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLowUms8)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLowUms7)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLowUms6)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLowUms5)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLowUms4)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLowUms3)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLowUms2)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLowUms1)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHighUms10)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHighUms9)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHighUms8)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHighUms7)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHighUms6)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHighUms5)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHighUms4)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHighUms3)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHighUms2)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHighUms1)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyUms10)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyUms9)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyUms8)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyUms7)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyUms6)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyUms5)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyUms4)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyUms3)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyUms2)
        Me.gbIngressi.Controls.Add(Me.LbFrequencyUms1)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLow10)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLow9)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLow8)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLow7)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLow6)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLow5)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLow4)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLow3)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLow2)
        Me.gbIngressi.Controls.Add(Me.LbPeriodLow1)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHigh10)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHigh9)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHigh8)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHigh7)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHigh6)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHigh5)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHigh4)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHigh3)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHigh2)
        Me.gbIngressi.Controls.Add(Me.LbPeriodHigh1)
        Me.gbIngressi.Controls.Add(Me.LbFrequency10)
        Me.gbIngressi.Controls.Add(Me.LbFrequency9)
        Me.gbIngressi.Controls.Add(Me.LbFrequency8)
        Me.gbIngressi.Controls.Add(Me.LbFrequency7)
        Me.gbIngressi.Controls.Add(Me.LbFrequency6)
        Me.gbIngressi.Controls.Add(Me.LbFrequency5)
        Me.gbIngressi.Controls.Add(Me.LbFrequency4)
        Me.gbIngressi.Controls.Add(Me.LbFrequency3)
        Me.gbIngressi.Controls.Add(Me.LbFrequency2)
        Me.gbIngressi.Controls.Add(Me.LbFrequency1)
        Me.gbIngressi.Controls.Add(Me.btnSend9)
        Me.gbIngressi.Controls.Add(Me.txtNewValueTot9)
        Me.gbIngressi.Controls.Add(Me.btnSend8)
        Me.gbIngressi.Controls.Add(Me.txtNewValueTot8)
        Me.gbIngressi.Controls.Add(Me.btnSend7)
        Me.gbIngressi.Controls.Add(Me.txtNewValueTot7)
        Me.gbIngressi.Controls.Add(Me.btnSend6)
        Me.gbIngressi.Controls.Add(Me.txtNewValueTot6)
        Me.gbIngressi.Controls.Add(Me.btnSend5)
        Me.gbIngressi.Controls.Add(Me.txtNewValueTot5)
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
        Me.gbIngressi.Controls.Add(Me.lblNewValueCount)
        Me.gbIngressi.Controls.Add(Me.lblTot10)
        Me.gbIngressi.Controls.Add(Me.lblTot9)
        Me.gbIngressi.Controls.Add(Me.lblTot8)
        Me.gbIngressi.Controls.Add(Me.lblTot7)
        Me.gbIngressi.Controls.Add(Me.lblTot6)
        Me.gbIngressi.Controls.Add(Me.lblValore10)
        Me.gbIngressi.Controls.Add(Me.lblValore9)
        Me.gbIngressi.Controls.Add(Me.lblValore8)
        Me.gbIngressi.Controls.Add(Me.lblValore7)
        Me.gbIngressi.Controls.Add(Me.lblValore6)
        Me.gbIngressi.Controls.Add(Me.LbIngresso10)
        Me.gbIngressi.Controls.Add(Me.LbIngresso9)
        Me.gbIngressi.Controls.Add(Me.LbIngresso8)
        Me.gbIngressi.Controls.Add(Me.LbIngresso7)
        Me.gbIngressi.Controls.Add(Me.LbIngresso6)
        Me.gbIngressi.Controls.Add(Me.lblTot5)
        Me.gbIngressi.Controls.Add(Me.lblTot4)
        Me.gbIngressi.Controls.Add(Me.lblTot3)
        Me.gbIngressi.Controls.Add(Me.lblTot2)
        Me.gbIngressi.Controls.Add(Me.lblTot1)
        Me.gbIngressi.Controls.Add(Me.lblValore5)
        Me.gbIngressi.Controls.Add(Me.lblValore4)
        Me.gbIngressi.Controls.Add(Me.lblValore3)
        Me.gbIngressi.Controls.Add(Me.lblValore2)
        Me.gbIngressi.Controls.Add(Me.lblValore1)
        Me.gbIngressi.Controls.Add(Me.LbContatori)
        Me.gbIngressi.Controls.Add(Me.Label8)
        Me.gbIngressi.Controls.Add(Me.LbIngresso5)
        Me.gbIngressi.Controls.Add(Me.LbIngresso4)
        Me.gbIngressi.Controls.Add(Me.LbIngresso3)
        Me.gbIngressi.Controls.Add(Me.LbIngresso2)
        Me.gbIngressi.Controls.Add(Me.LbIngresso1)
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'LbTOFFVal10
        '
        Me.LbTOFFVal10.BackColor = System.Drawing.SystemColors.Window
        Me.LbTOFFVal10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTOFFVal10, "LbTOFFVal10")
        Me.LbTOFFVal10.Name = "LbTOFFVal10"
        '
        'LbTOFFVal9
        '
        Me.LbTOFFVal9.BackColor = System.Drawing.SystemColors.Window
        Me.LbTOFFVal9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTOFFVal9, "LbTOFFVal9")
        Me.LbTOFFVal9.Name = "LbTOFFVal9"
        '
        'LbTOFFVal8
        '
        Me.LbTOFFVal8.BackColor = System.Drawing.SystemColors.Window
        Me.LbTOFFVal8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTOFFVal8, "LbTOFFVal8")
        Me.LbTOFFVal8.Name = "LbTOFFVal8"
        '
        'LbTOFFVal7
        '
        Me.LbTOFFVal7.BackColor = System.Drawing.SystemColors.Window
        Me.LbTOFFVal7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTOFFVal7, "LbTOFFVal7")
        Me.LbTOFFVal7.Name = "LbTOFFVal7"
        '
        'LbTOFFVal6
        '
        Me.LbTOFFVal6.BackColor = System.Drawing.SystemColors.Window
        Me.LbTOFFVal6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTOFFVal6, "LbTOFFVal6")
        Me.LbTOFFVal6.Name = "LbTOFFVal6"
        '
        'LbTOFFVal5
        '
        Me.LbTOFFVal5.BackColor = System.Drawing.SystemColors.Window
        Me.LbTOFFVal5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTOFFVal5, "LbTOFFVal5")
        Me.LbTOFFVal5.Name = "LbTOFFVal5"
        '
        'LbTOFFVal4
        '
        Me.LbTOFFVal4.BackColor = System.Drawing.SystemColors.Window
        Me.LbTOFFVal4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTOFFVal4, "LbTOFFVal4")
        Me.LbTOFFVal4.Name = "LbTOFFVal4"
        '
        'LbTOFFVal3
        '
        Me.LbTOFFVal3.BackColor = System.Drawing.SystemColors.Window
        Me.LbTOFFVal3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTOFFVal3, "LbTOFFVal3")
        Me.LbTOFFVal3.Name = "LbTOFFVal3"
        '
        'LbTOFFVal2
        '
        Me.LbTOFFVal2.BackColor = System.Drawing.SystemColors.Window
        Me.LbTOFFVal2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTOFFVal2, "LbTOFFVal2")
        Me.LbTOFFVal2.Name = "LbTOFFVal2"
        '
        'LbTOFFVal1
        '
        Me.LbTOFFVal1.BackColor = System.Drawing.SystemColors.Window
        Me.LbTOFFVal1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTOFFVal1, "LbTOFFVal1")
        Me.LbTOFFVal1.Name = "LbTOFFVal1"
        '
        'LbTONVal10
        '
        Me.LbTONVal10.BackColor = System.Drawing.SystemColors.Window
        Me.LbTONVal10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTONVal10, "LbTONVal10")
        Me.LbTONVal10.Name = "LbTONVal10"
        '
        'LbTONVal9
        '
        Me.LbTONVal9.BackColor = System.Drawing.SystemColors.Window
        Me.LbTONVal9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTONVal9, "LbTONVal9")
        Me.LbTONVal9.Name = "LbTONVal9"
        '
        'LbTONVal8
        '
        Me.LbTONVal8.BackColor = System.Drawing.SystemColors.Window
        Me.LbTONVal8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTONVal8, "LbTONVal8")
        Me.LbTONVal8.Name = "LbTONVal8"
        '
        'LbTONVal7
        '
        Me.LbTONVal7.BackColor = System.Drawing.SystemColors.Window
        Me.LbTONVal7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTONVal7, "LbTONVal7")
        Me.LbTONVal7.Name = "LbTONVal7"
        '
        'LbTONVal6
        '
        Me.LbTONVal6.BackColor = System.Drawing.SystemColors.Window
        Me.LbTONVal6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTONVal6, "LbTONVal6")
        Me.LbTONVal6.Name = "LbTONVal6"
        '
        'LbTONVal5
        '
        Me.LbTONVal5.BackColor = System.Drawing.SystemColors.Window
        Me.LbTONVal5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTONVal5, "LbTONVal5")
        Me.LbTONVal5.Name = "LbTONVal5"
        '
        'LbTONVal4
        '
        Me.LbTONVal4.BackColor = System.Drawing.SystemColors.Window
        Me.LbTONVal4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTONVal4, "LbTONVal4")
        Me.LbTONVal4.Name = "LbTONVal4"
        '
        'LbTONVal3
        '
        Me.LbTONVal3.BackColor = System.Drawing.SystemColors.Window
        Me.LbTONVal3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTONVal3, "LbTONVal3")
        Me.LbTONVal3.Name = "LbTONVal3"
        '
        'LbTONVal2
        '
        Me.LbTONVal2.BackColor = System.Drawing.SystemColors.Window
        Me.LbTONVal2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTONVal2, "LbTONVal2")
        Me.LbTONVal2.Name = "LbTONVal2"
        '
        'LbTONVal1
        '
        Me.LbTONVal1.BackColor = System.Drawing.SystemColors.Window
        Me.LbTONVal1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbTONVal1, "LbTONVal1")
        Me.LbTONVal1.Name = "LbTONVal1"
        '
        'LbFrequencyVal10
        '
        Me.LbFrequencyVal10.BackColor = System.Drawing.SystemColors.Window
        Me.LbFrequencyVal10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbFrequencyVal10, "LbFrequencyVal10")
        Me.LbFrequencyVal10.Name = "LbFrequencyVal10"
        '
        'LbFrequencyVal9
        '
        Me.LbFrequencyVal9.BackColor = System.Drawing.SystemColors.Window
        Me.LbFrequencyVal9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbFrequencyVal9, "LbFrequencyVal9")
        Me.LbFrequencyVal9.Name = "LbFrequencyVal9"
        '
        'LbFrequencyVal8
        '
        Me.LbFrequencyVal8.BackColor = System.Drawing.SystemColors.Window
        Me.LbFrequencyVal8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbFrequencyVal8, "LbFrequencyVal8")
        Me.LbFrequencyVal8.Name = "LbFrequencyVal8"
        '
        'LbFrequencyVal7
        '
        Me.LbFrequencyVal7.BackColor = System.Drawing.SystemColors.Window
        Me.LbFrequencyVal7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbFrequencyVal7, "LbFrequencyVal7")
        Me.LbFrequencyVal7.Name = "LbFrequencyVal7"
        '
        'LbFrequencyVal6
        '
        Me.LbFrequencyVal6.BackColor = System.Drawing.SystemColors.Window
        Me.LbFrequencyVal6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbFrequencyVal6, "LbFrequencyVal6")
        Me.LbFrequencyVal6.Name = "LbFrequencyVal6"
        '
        'LbFrequencyVal5
        '
        Me.LbFrequencyVal5.BackColor = System.Drawing.SystemColors.Window
        Me.LbFrequencyVal5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbFrequencyVal5, "LbFrequencyVal5")
        Me.LbFrequencyVal5.Name = "LbFrequencyVal5"
        '
        'LbFrequencyVal4
        '
        Me.LbFrequencyVal4.BackColor = System.Drawing.SystemColors.Window
        Me.LbFrequencyVal4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbFrequencyVal4, "LbFrequencyVal4")
        Me.LbFrequencyVal4.Name = "LbFrequencyVal4"
        '
        'LbFrequencyVal3
        '
        Me.LbFrequencyVal3.BackColor = System.Drawing.SystemColors.Window
        Me.LbFrequencyVal3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbFrequencyVal3, "LbFrequencyVal3")
        Me.LbFrequencyVal3.Name = "LbFrequencyVal3"
        '
        'LbFrequencyVal2
        '
        Me.LbFrequencyVal2.BackColor = System.Drawing.SystemColors.Window
        Me.LbFrequencyVal2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbFrequencyVal2, "LbFrequencyVal2")
        Me.LbFrequencyVal2.Name = "LbFrequencyVal2"
        '
        'LbFrequencyVal1
        '
        Me.LbFrequencyVal1.BackColor = System.Drawing.SystemColors.Window
        Me.LbFrequencyVal1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.LbFrequencyVal1, "LbFrequencyVal1")
        Me.LbFrequencyVal1.Name = "LbFrequencyVal1"
        '
        'LbPeriodLowUms10
        '
        resources.ApplyResources(Me.LbPeriodLowUms10, "LbPeriodLowUms10")
        Me.LbPeriodLowUms10.Name = "LbPeriodLowUms10"
        '
        'LbPeriodLowUms9
        '
        resources.ApplyResources(Me.LbPeriodLowUms9, "LbPeriodLowUms9")
        Me.LbPeriodLowUms9.Name = "LbPeriodLowUms9"
        '
        'LbPeriodLowUms8
        '
        resources.ApplyResources(Me.LbPeriodLowUms8, "LbPeriodLowUms8")
        Me.LbPeriodLowUms8.Name = "LbPeriodLowUms8"
        '
        'LbPeriodLowUms7
        '
        resources.ApplyResources(Me.LbPeriodLowUms7, "LbPeriodLowUms7")
        Me.LbPeriodLowUms7.Name = "LbPeriodLowUms7"
        '
        'LbPeriodLowUms6
        '
        resources.ApplyResources(Me.LbPeriodLowUms6, "LbPeriodLowUms6")
        Me.LbPeriodLowUms6.Name = "LbPeriodLowUms6"
        '
        'LbPeriodLowUms5
        '
        resources.ApplyResources(Me.LbPeriodLowUms5, "LbPeriodLowUms5")
        Me.LbPeriodLowUms5.Name = "LbPeriodLowUms5"
        '
        'LbPeriodLowUms4
        '
        resources.ApplyResources(Me.LbPeriodLowUms4, "LbPeriodLowUms4")
        Me.LbPeriodLowUms4.Name = "LbPeriodLowUms4"
        '
        'LbPeriodLowUms3
        '
        resources.ApplyResources(Me.LbPeriodLowUms3, "LbPeriodLowUms3")
        Me.LbPeriodLowUms3.Name = "LbPeriodLowUms3"
        '
        'LbPeriodLowUms2
        '
        resources.ApplyResources(Me.LbPeriodLowUms2, "LbPeriodLowUms2")
        Me.LbPeriodLowUms2.Name = "LbPeriodLowUms2"
        '
        'LbPeriodLowUms1
        '
        resources.ApplyResources(Me.LbPeriodLowUms1, "LbPeriodLowUms1")
        Me.LbPeriodLowUms1.Name = "LbPeriodLowUms1"
        '
        'LbPeriodHighUms10
        '
        resources.ApplyResources(Me.LbPeriodHighUms10, "LbPeriodHighUms10")
        Me.LbPeriodHighUms10.Name = "LbPeriodHighUms10"
        '
        'LbPeriodHighUms9
        '
        resources.ApplyResources(Me.LbPeriodHighUms9, "LbPeriodHighUms9")
        Me.LbPeriodHighUms9.Name = "LbPeriodHighUms9"
        '
        'LbPeriodHighUms8
        '
        resources.ApplyResources(Me.LbPeriodHighUms8, "LbPeriodHighUms8")
        Me.LbPeriodHighUms8.Name = "LbPeriodHighUms8"
        '
        'LbPeriodHighUms7
        '
        resources.ApplyResources(Me.LbPeriodHighUms7, "LbPeriodHighUms7")
        Me.LbPeriodHighUms7.Name = "LbPeriodHighUms7"
        '
        'LbPeriodHighUms6
        '
        resources.ApplyResources(Me.LbPeriodHighUms6, "LbPeriodHighUms6")
        Me.LbPeriodHighUms6.Name = "LbPeriodHighUms6"
        '
        'LbPeriodHighUms5
        '
        resources.ApplyResources(Me.LbPeriodHighUms5, "LbPeriodHighUms5")
        Me.LbPeriodHighUms5.Name = "LbPeriodHighUms5"
        '
        'LbPeriodHighUms4
        '
        resources.ApplyResources(Me.LbPeriodHighUms4, "LbPeriodHighUms4")
        Me.LbPeriodHighUms4.Name = "LbPeriodHighUms4"
        '
        'LbPeriodHighUms3
        '
        resources.ApplyResources(Me.LbPeriodHighUms3, "LbPeriodHighUms3")
        Me.LbPeriodHighUms3.Name = "LbPeriodHighUms3"
        '
        'LbPeriodHighUms2
        '
        resources.ApplyResources(Me.LbPeriodHighUms2, "LbPeriodHighUms2")
        Me.LbPeriodHighUms2.Name = "LbPeriodHighUms2"
        '
        'LbPeriodHighUms1
        '
        resources.ApplyResources(Me.LbPeriodHighUms1, "LbPeriodHighUms1")
        Me.LbPeriodHighUms1.Name = "LbPeriodHighUms1"
        '
        'LbFrequencyUms10
        '
        resources.ApplyResources(Me.LbFrequencyUms10, "LbFrequencyUms10")
        Me.LbFrequencyUms10.Name = "LbFrequencyUms10"
        '
        'LbFrequencyUms9
        '
        resources.ApplyResources(Me.LbFrequencyUms9, "LbFrequencyUms9")
        Me.LbFrequencyUms9.Name = "LbFrequencyUms9"
        '
        'LbFrequencyUms8
        '
        resources.ApplyResources(Me.LbFrequencyUms8, "LbFrequencyUms8")
        Me.LbFrequencyUms8.Name = "LbFrequencyUms8"
        '
        'LbFrequencyUms7
        '
        resources.ApplyResources(Me.LbFrequencyUms7, "LbFrequencyUms7")
        Me.LbFrequencyUms7.Name = "LbFrequencyUms7"
        '
        'LbFrequencyUms6
        '
        resources.ApplyResources(Me.LbFrequencyUms6, "LbFrequencyUms6")
        Me.LbFrequencyUms6.Name = "LbFrequencyUms6"
        '
        'LbFrequencyUms5
        '
        resources.ApplyResources(Me.LbFrequencyUms5, "LbFrequencyUms5")
        Me.LbFrequencyUms5.Name = "LbFrequencyUms5"
        '
        'LbFrequencyUms4
        '
        resources.ApplyResources(Me.LbFrequencyUms4, "LbFrequencyUms4")
        Me.LbFrequencyUms4.Name = "LbFrequencyUms4"
        '
        'LbFrequencyUms3
        '
        resources.ApplyResources(Me.LbFrequencyUms3, "LbFrequencyUms3")
        Me.LbFrequencyUms3.Name = "LbFrequencyUms3"
        '
        'LbFrequencyUms2
        '
        resources.ApplyResources(Me.LbFrequencyUms2, "LbFrequencyUms2")
        Me.LbFrequencyUms2.Name = "LbFrequencyUms2"
        '
        'LbFrequencyUms1
        '
        resources.ApplyResources(Me.LbFrequencyUms1, "LbFrequencyUms1")
        Me.LbFrequencyUms1.Name = "LbFrequencyUms1"
        '
        'LbPeriodLow10
        '
        resources.ApplyResources(Me.LbPeriodLow10, "LbPeriodLow10")
        Me.LbPeriodLow10.Name = "LbPeriodLow10"
        '
        'LbPeriodLow9
        '
        resources.ApplyResources(Me.LbPeriodLow9, "LbPeriodLow9")
        Me.LbPeriodLow9.Name = "LbPeriodLow9"
        '
        'LbPeriodLow8
        '
        resources.ApplyResources(Me.LbPeriodLow8, "LbPeriodLow8")
        Me.LbPeriodLow8.Name = "LbPeriodLow8"
        '
        'LbPeriodLow7
        '
        resources.ApplyResources(Me.LbPeriodLow7, "LbPeriodLow7")
        Me.LbPeriodLow7.Name = "LbPeriodLow7"
        '
        'LbPeriodLow6
        '
        resources.ApplyResources(Me.LbPeriodLow6, "LbPeriodLow6")
        Me.LbPeriodLow6.Name = "LbPeriodLow6"
        '
        'LbPeriodLow5
        '
        resources.ApplyResources(Me.LbPeriodLow5, "LbPeriodLow5")
        Me.LbPeriodLow5.Name = "LbPeriodLow5"
        '
        'LbPeriodLow4
        '
        resources.ApplyResources(Me.LbPeriodLow4, "LbPeriodLow4")
        Me.LbPeriodLow4.Name = "LbPeriodLow4"
        '
        'LbPeriodLow3
        '
        resources.ApplyResources(Me.LbPeriodLow3, "LbPeriodLow3")
        Me.LbPeriodLow3.Name = "LbPeriodLow3"
        '
        'LbPeriodLow2
        '
        resources.ApplyResources(Me.LbPeriodLow2, "LbPeriodLow2")
        Me.LbPeriodLow2.Name = "LbPeriodLow2"
        '
        'LbPeriodLow1
        '
        resources.ApplyResources(Me.LbPeriodLow1, "LbPeriodLow1")
        Me.LbPeriodLow1.Name = "LbPeriodLow1"
        '
        'LbPeriodHigh10
        '
        resources.ApplyResources(Me.LbPeriodHigh10, "LbPeriodHigh10")
        Me.LbPeriodHigh10.Name = "LbPeriodHigh10"
        '
        'LbPeriodHigh9
        '
        resources.ApplyResources(Me.LbPeriodHigh9, "LbPeriodHigh9")
        Me.LbPeriodHigh9.Name = "LbPeriodHigh9"
        '
        'LbPeriodHigh8
        '
        resources.ApplyResources(Me.LbPeriodHigh8, "LbPeriodHigh8")
        Me.LbPeriodHigh8.Name = "LbPeriodHigh8"
        '
        'LbPeriodHigh7
        '
        resources.ApplyResources(Me.LbPeriodHigh7, "LbPeriodHigh7")
        Me.LbPeriodHigh7.Name = "LbPeriodHigh7"
        '
        'LbPeriodHigh6
        '
        resources.ApplyResources(Me.LbPeriodHigh6, "LbPeriodHigh6")
        Me.LbPeriodHigh6.Name = "LbPeriodHigh6"
        '
        'LbPeriodHigh5
        '
        resources.ApplyResources(Me.LbPeriodHigh5, "LbPeriodHigh5")
        Me.LbPeriodHigh5.Name = "LbPeriodHigh5"
        '
        'LbPeriodHigh4
        '
        resources.ApplyResources(Me.LbPeriodHigh4, "LbPeriodHigh4")
        Me.LbPeriodHigh4.Name = "LbPeriodHigh4"
        '
        'LbPeriodHigh3
        '
        resources.ApplyResources(Me.LbPeriodHigh3, "LbPeriodHigh3")
        Me.LbPeriodHigh3.Name = "LbPeriodHigh3"
        '
        'LbPeriodHigh2
        '
        resources.ApplyResources(Me.LbPeriodHigh2, "LbPeriodHigh2")
        Me.LbPeriodHigh2.Name = "LbPeriodHigh2"
        '
        'LbPeriodHigh1
        '
        resources.ApplyResources(Me.LbPeriodHigh1, "LbPeriodHigh1")
        Me.LbPeriodHigh1.Name = "LbPeriodHigh1"
        '
        'LbFrequency10
        '
        resources.ApplyResources(Me.LbFrequency10, "LbFrequency10")
        Me.LbFrequency10.Name = "LbFrequency10"
        '
        'LbFrequency9
        '
        resources.ApplyResources(Me.LbFrequency9, "LbFrequency9")
        Me.LbFrequency9.Name = "LbFrequency9"
        '
        'LbFrequency8
        '
        resources.ApplyResources(Me.LbFrequency8, "LbFrequency8")
        Me.LbFrequency8.Name = "LbFrequency8"
        '
        'LbFrequency7
        '
        resources.ApplyResources(Me.LbFrequency7, "LbFrequency7")
        Me.LbFrequency7.Name = "LbFrequency7"
        '
        'LbFrequency6
        '
        resources.ApplyResources(Me.LbFrequency6, "LbFrequency6")
        Me.LbFrequency6.Name = "LbFrequency6"
        '
        'LbFrequency5
        '
        resources.ApplyResources(Me.LbFrequency5, "LbFrequency5")
        Me.LbFrequency5.Name = "LbFrequency5"
        '
        'LbFrequency4
        '
        resources.ApplyResources(Me.LbFrequency4, "LbFrequency4")
        Me.LbFrequency4.Name = "LbFrequency4"
        '
        'LbFrequency3
        '
        resources.ApplyResources(Me.LbFrequency3, "LbFrequency3")
        Me.LbFrequency3.Name = "LbFrequency3"
        '
        'LbFrequency2
        '
        resources.ApplyResources(Me.LbFrequency2, "LbFrequency2")
        Me.LbFrequency2.Name = "LbFrequency2"
        '
        'LbFrequency1
        '
        resources.ApplyResources(Me.LbFrequency1, "LbFrequency1")
        Me.LbFrequency1.Name = "LbFrequency1"
        '
        'btnSend9
        '
        resources.ApplyResources(Me.btnSend9, "btnSend9")
        Me.btnSend9.Name = "btnSend9"
        Me.btnSend9.UseVisualStyleBackColor = True
        '
        'txtNewValueTot9
        '
        resources.ApplyResources(Me.txtNewValueTot9, "txtNewValueTot9")
        Me.txtNewValueTot9.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtNewValueTot9.Name = "txtNewValueTot9"
        '
        'btnSend8
        '
        resources.ApplyResources(Me.btnSend8, "btnSend8")
        Me.btnSend8.Name = "btnSend8"
        Me.btnSend8.UseVisualStyleBackColor = True
        '
        'txtNewValueTot8
        '
        resources.ApplyResources(Me.txtNewValueTot8, "txtNewValueTot8")
        Me.txtNewValueTot8.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtNewValueTot8.Name = "txtNewValueTot8"
        '
        'btnSend7
        '
        resources.ApplyResources(Me.btnSend7, "btnSend7")
        Me.btnSend7.Name = "btnSend7"
        Me.btnSend7.UseVisualStyleBackColor = True
        '
        'txtNewValueTot7
        '
        resources.ApplyResources(Me.txtNewValueTot7, "txtNewValueTot7")
        Me.txtNewValueTot7.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.txtNewValueTot7.Name = "txtNewValueTot7"
        '
        'btnSend6
        '
        resources.ApplyResources(Me.btnSend6, "btnSend6")
        Me.btnSend6.Name = "btnSend6"
        Me.btnSend6.UseVisualStyleBackColor = True
        '
        'txtNewValueTot6
        '
        resources.ApplyResources(Me.txtNewValueTot6, "txtNewValueTot6")
        Me.txtNewValueTot6.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.txtNewValueTot6.Name = "txtNewValueTot6"
        '
        'btnSend5
        '
        resources.ApplyResources(Me.btnSend5, "btnSend5")
        Me.btnSend5.Name = "btnSend5"
        Me.btnSend5.UseVisualStyleBackColor = True
        '
        'txtNewValueTot5
        '
        resources.ApplyResources(Me.txtNewValueTot5, "txtNewValueTot5")
        Me.txtNewValueTot5.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.txtNewValueTot5.Name = "txtNewValueTot5"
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
        Me.txtNewValueTot4.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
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
        Me.txtNewValueTot3.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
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
        Me.txtNewValueTot2.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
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
        Me.txtNewValueTot1.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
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
        Me.txtNewValueTot0.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.txtNewValueTot0.Name = "txtNewValueTot0"
        '
        'lblNewValueCount
        '
        resources.ApplyResources(Me.lblNewValueCount, "lblNewValueCount")
        Me.lblNewValueCount.Name = "lblNewValueCount"
        '
        'lblTot10
        '
        Me.lblTot10.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot10, "lblTot10")
        Me.lblTot10.Name = "lblTot10"
        '
        'lblTot9
        '
        Me.lblTot9.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot9, "lblTot9")
        Me.lblTot9.Name = "lblTot9"
        '
        'lblTot8
        '
        Me.lblTot8.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot8, "lblTot8")
        Me.lblTot8.Name = "lblTot8"
        '
        'lblTot7
        '
        Me.lblTot7.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot7, "lblTot7")
        Me.lblTot7.Name = "lblTot7"
        '
        'lblTot6
        '
        Me.lblTot6.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot6, "lblTot6")
        Me.lblTot6.Name = "lblTot6"
        '
        'lblValore10
        '
        Me.lblValore10.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore10, "lblValore10")
        Me.lblValore10.Name = "lblValore10"
        '
        'lblValore9
        '
        Me.lblValore9.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore9, "lblValore9")
        Me.lblValore9.Name = "lblValore9"
        '
        'lblValore8
        '
        Me.lblValore8.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore8, "lblValore8")
        Me.lblValore8.Name = "lblValore8"
        '
        'lblValore7
        '
        Me.lblValore7.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore7, "lblValore7")
        Me.lblValore7.Name = "lblValore7"
        '
        'lblValore6
        '
        Me.lblValore6.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore6, "lblValore6")
        Me.lblValore6.Name = "lblValore6"
        '
        'LbIngresso10
        '
        resources.ApplyResources(Me.LbIngresso10, "LbIngresso10")
        Me.LbIngresso10.Name = "LbIngresso10"
        '
        'LbIngresso9
        '
        resources.ApplyResources(Me.LbIngresso9, "LbIngresso9")
        Me.LbIngresso9.Name = "LbIngresso9"
        '
        'LbIngresso8
        '
        resources.ApplyResources(Me.LbIngresso8, "LbIngresso8")
        Me.LbIngresso8.Name = "LbIngresso8"
        '
        'LbIngresso7
        '
        resources.ApplyResources(Me.LbIngresso7, "LbIngresso7")
        Me.LbIngresso7.Name = "LbIngresso7"
        '
        'LbIngresso6
        '
        resources.ApplyResources(Me.LbIngresso6, "LbIngresso6")
        Me.LbIngresso6.Name = "LbIngresso6"
        '
        'lblTot5
        '
        Me.lblTot5.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot5, "lblTot5")
        Me.lblTot5.Name = "lblTot5"
        '
        'lblTot4
        '
        Me.lblTot4.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot4, "lblTot4")
        Me.lblTot4.Name = "lblTot4"
        '
        'lblTot3
        '
        Me.lblTot3.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot3, "lblTot3")
        Me.lblTot3.Name = "lblTot3"
        '
        'lblTot2
        '
        Me.lblTot2.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot2, "lblTot2")
        Me.lblTot2.Name = "lblTot2"
        '
        'lblTot1
        '
        Me.lblTot1.BackColor = System.Drawing.SystemColors.Window
        Me.lblTot1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblTot1, "lblTot1")
        Me.lblTot1.Name = "lblTot1"
        '
        'lblValore5
        '
        Me.lblValore5.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore5, "lblValore5")
        Me.lblValore5.Name = "lblValore5"
        '
        'lblValore4
        '
        Me.lblValore4.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore4, "lblValore4")
        Me.lblValore4.Name = "lblValore4"
        '
        'lblValore3
        '
        Me.lblValore3.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore3, "lblValore3")
        Me.lblValore3.Name = "lblValore3"
        '
        'lblValore2
        '
        Me.lblValore2.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore2, "lblValore2")
        Me.lblValore2.Name = "lblValore2"
        '
        'lblValore1
        '
        Me.lblValore1.BackColor = System.Drawing.SystemColors.Window
        Me.lblValore1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblValore1, "lblValore1")
        Me.lblValore1.Name = "lblValore1"
        '
        'LbContatori
        '
        resources.ApplyResources(Me.LbContatori, "LbContatori")
        Me.LbContatori.Name = "LbContatori"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'LbIngresso5
        '
        resources.ApplyResources(Me.LbIngresso5, "LbIngresso5")
        Me.LbIngresso5.Name = "LbIngresso5"
        '
        'LbIngresso4
        '
        resources.ApplyResources(Me.LbIngresso4, "LbIngresso4")
        Me.LbIngresso4.Name = "LbIngresso4"
        '
        'LbIngresso3
        '
        resources.ApplyResources(Me.LbIngresso3, "LbIngresso3")
        Me.LbIngresso3.Name = "LbIngresso3"
        '
        'LbIngresso2
        '
        resources.ApplyResources(Me.LbIngresso2, "LbIngresso2")
        Me.LbIngresso2.Name = "LbIngresso2"
        '
        'LbIngresso1
        '
        resources.ApplyResources(Me.LbIngresso1, "LbIngresso1")
        Me.LbIngresso1.Name = "LbIngresso1"
        '
        'ctlZ10DIN_HW2_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZ10DIN_HW2_Test"
        Me.gbIngressi.ResumeLayout(False)
        CType(Me.txtNewValueTot9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewValueTot8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewValueTot7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewValueTot6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewValueTot5, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents lblTot10 As System.Windows.Forms.Label
    Friend WithEvents lblTot9 As System.Windows.Forms.Label
    Friend WithEvents lblTot8 As System.Windows.Forms.Label
    Friend WithEvents lblTot7 As System.Windows.Forms.Label
    Friend WithEvents lblTot6 As System.Windows.Forms.Label
    Friend WithEvents lblValore10 As System.Windows.Forms.Label
    Friend WithEvents lblValore9 As System.Windows.Forms.Label
    Friend WithEvents lblValore8 As System.Windows.Forms.Label
    Friend WithEvents lblValore7 As System.Windows.Forms.Label
    Friend WithEvents lblValore6 As System.Windows.Forms.Label
    Friend WithEvents LbIngresso10 As System.Windows.Forms.Label
    Friend WithEvents LbIngresso9 As System.Windows.Forms.Label
    Friend WithEvents LbIngresso8 As System.Windows.Forms.Label
    Friend WithEvents LbIngresso7 As System.Windows.Forms.Label
    Friend WithEvents LbIngresso6 As System.Windows.Forms.Label
    Friend WithEvents lblTot5 As System.Windows.Forms.Label
    Friend WithEvents lblTot4 As System.Windows.Forms.Label
    Friend WithEvents lblTot3 As System.Windows.Forms.Label
    Friend WithEvents lblTot2 As System.Windows.Forms.Label
    Friend WithEvents lblTot1 As System.Windows.Forms.Label
    Friend WithEvents lblValore5 As System.Windows.Forms.Label
    Friend WithEvents lblValore4 As System.Windows.Forms.Label
    Friend WithEvents lblValore3 As System.Windows.Forms.Label
    Friend WithEvents lblValore2 As System.Windows.Forms.Label
    Friend WithEvents lblValore1 As System.Windows.Forms.Label
    Friend WithEvents LbContatori As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LbIngresso5 As System.Windows.Forms.Label
    Friend WithEvents LbIngresso4 As System.Windows.Forms.Label
    Friend WithEvents LbIngresso3 As System.Windows.Forms.Label
    Friend WithEvents LbIngresso2 As System.Windows.Forms.Label
    Friend WithEvents LbIngresso1 As System.Windows.Forms.Label
    Friend WithEvents btnSend9 As System.Windows.Forms.Button
    Protected WithEvents txtNewValueTot9 As Landador.Controlli.NumericUpDownEx
    Friend WithEvents btnSend8 As System.Windows.Forms.Button
    Protected WithEvents txtNewValueTot8 As Landador.Controlli.NumericUpDownEx
    Friend WithEvents btnSend7 As System.Windows.Forms.Button
    Protected WithEvents txtNewValueTot7 As Landador.Controlli.NumericUpDownEx
    Friend WithEvents btnSend6 As System.Windows.Forms.Button
    Protected WithEvents txtNewValueTot6 As Landador.Controlli.NumericUpDownEx
    Friend WithEvents btnSend5 As System.Windows.Forms.Button
    Protected WithEvents txtNewValueTot5 As Landador.Controlli.NumericUpDownEx
    Friend WithEvents btnSend4 As System.Windows.Forms.Button
    Protected WithEvents txtNewValueTot4 As Landador.Controlli.NumericUpDownEx
    Friend WithEvents btnSend3 As System.Windows.Forms.Button
    Protected WithEvents txtNewValueTot3 As Landador.Controlli.NumericUpDownEx
    Friend WithEvents btnSend2 As System.Windows.Forms.Button
    Protected WithEvents txtNewValueTot2 As Landador.Controlli.NumericUpDownEx
    Friend WithEvents btnSend1 As System.Windows.Forms.Button
    Protected WithEvents txtNewValueTot1 As Landador.Controlli.NumericUpDownEx
    Friend WithEvents btnSend0 As System.Windows.Forms.Button
    Protected WithEvents txtNewValueTot0 As Landador.Controlli.NumericUpDownEx
    Friend WithEvents lblNewValueCount As System.Windows.Forms.Label
    Friend WithEvents LbFrequency1 As System.Windows.Forms.Label
    Friend WithEvents LbTOFFVal10 As System.Windows.Forms.Label
    Friend WithEvents LbTOFFVal9 As System.Windows.Forms.Label
    Friend WithEvents LbTOFFVal8 As System.Windows.Forms.Label
    Friend WithEvents LbTOFFVal7 As System.Windows.Forms.Label
    Friend WithEvents LbTOFFVal6 As System.Windows.Forms.Label
    Friend WithEvents LbTOFFVal5 As System.Windows.Forms.Label
    Friend WithEvents LbTOFFVal4 As System.Windows.Forms.Label
    Friend WithEvents LbTOFFVal3 As System.Windows.Forms.Label
    Friend WithEvents LbTOFFVal2 As System.Windows.Forms.Label
    Friend WithEvents LbTOFFVal1 As System.Windows.Forms.Label
    Friend WithEvents LbTONVal10 As System.Windows.Forms.Label
    Friend WithEvents LbTONVal9 As System.Windows.Forms.Label
    Friend WithEvents LbTONVal8 As System.Windows.Forms.Label
    Friend WithEvents LbTONVal7 As System.Windows.Forms.Label
    Friend WithEvents LbTONVal6 As System.Windows.Forms.Label
    Friend WithEvents LbTONVal5 As System.Windows.Forms.Label
    Friend WithEvents LbTONVal4 As System.Windows.Forms.Label
    Friend WithEvents LbTONVal3 As System.Windows.Forms.Label
    Friend WithEvents LbTONVal2 As System.Windows.Forms.Label
    Friend WithEvents LbTONVal1 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyVal10 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyVal9 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyVal8 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyVal7 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyVal6 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyVal5 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyVal4 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyVal3 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyVal2 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyVal1 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLowUms10 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLowUms9 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLowUms8 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLowUms7 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLowUms6 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLowUms5 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLowUms4 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLowUms3 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLowUms2 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLowUms1 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHighUms10 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHighUms9 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHighUms8 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHighUms7 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHighUms6 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHighUms5 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHighUms4 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHighUms3 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHighUms2 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHighUms1 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyUms10 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyUms9 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyUms8 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyUms7 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyUms6 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyUms5 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyUms4 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyUms3 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyUms2 As System.Windows.Forms.Label
    Friend WithEvents LbFrequencyUms1 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLow10 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLow9 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLow8 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLow7 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLow6 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLow5 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLow4 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLow3 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLow2 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodLow1 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHigh10 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHigh9 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHigh8 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHigh7 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHigh6 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHigh5 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHigh4 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHigh3 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHigh2 As System.Windows.Forms.Label
    Friend WithEvents LbPeriodHigh1 As System.Windows.Forms.Label
    Friend WithEvents LbFrequency10 As System.Windows.Forms.Label
    Friend WithEvents LbFrequency9 As System.Windows.Forms.Label
    Friend WithEvents LbFrequency8 As System.Windows.Forms.Label
    Friend WithEvents LbFrequency7 As System.Windows.Forms.Label
    Friend WithEvents LbFrequency6 As System.Windows.Forms.Label
    Friend WithEvents LbFrequency5 As System.Windows.Forms.Label
    Friend WithEvents LbFrequency4 As System.Windows.Forms.Label
    Friend WithEvents LbFrequency3 As System.Windows.Forms.Label
    Friend WithEvents LbFrequency2 As System.Windows.Forms.Label

End Class
End Namespace

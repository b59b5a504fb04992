Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCoeffZ8NTC
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCoeffZ8NTC))
        Me.tcCalcoloCoefficienti = New System.Windows.Forms.TabControl
        Me.TabPageDaBeta = New System.Windows.Forms.TabPage
        Me.lbBetaHighUms = New System.Windows.Forms.Label
        Me.lbBetaLowUms = New System.Windows.Forms.Label
        Me.lbInfoRange = New System.Windows.Forms.Label
        Me.btCalcolaDaBeta = New System.Windows.Forms.Button
        Me.udHighRange = New System.Windows.Forms.NumericUpDown
        Me.lbRangeHigh = New System.Windows.Forms.Label
        Me.udLowRange = New System.Windows.Forms.NumericUpDown
        Me.lbRangeLow = New System.Windows.Forms.Label
        Me.udBeta = New System.Windows.Forms.NumericUpDown
        Me.lbBeta = New System.Windows.Forms.Label
        Me.udR25 = New System.Windows.Forms.NumericUpDown
        Me.lbR0 = New System.Windows.Forms.Label
        Me.TabPageDaPunti = New System.Windows.Forms.TabPage
        Me.udMisuraR3 = New System.Windows.Forms.NumericUpDown
        Me.lbMisuraR3 = New System.Windows.Forms.Label
        Me.lbMisuraR1 = New System.Windows.Forms.Label
        Me.udMisuraR2 = New System.Windows.Forms.NumericUpDown
        Me.udMisuraR1 = New System.Windows.Forms.NumericUpDown
        Me.lbMisuraR2 = New System.Windows.Forms.Label
        Me.udMisuraTemp1 = New System.Windows.Forms.NumericUpDown
        Me.udMisuraTemp3 = New System.Windows.Forms.NumericUpDown
        Me.lbMisuraTemp1 = New System.Windows.Forms.Label
        Me.udMisuraTemp2 = New System.Windows.Forms.NumericUpDown
        Me.lbMisuraTemp3 = New System.Windows.Forms.Label
        Me.lbMisuraTemp2 = New System.Windows.Forms.Label
        Me.btCalcolaDaMisura = New System.Windows.Forms.Button
        Me.gbCalcResult = New System.Windows.Forms.GroupBox
        Me.lblScala = New System.Windows.Forms.Label
        Me.cbEnableChResX = New System.Windows.Forms.ComboBox
        Me.lbCoeffA = New System.Windows.Forms.Label
        Me.textBoxCoeffA = New System.Windows.Forms.TextBox
        Me.lbCoeffB = New System.Windows.Forms.Label
        Me.cbChannels = New System.Windows.Forms.ComboBox
        Me.textBoxCoeffB = New System.Windows.Forms.TextBox
        Me.btAssignOneChannel = New System.Windows.Forms.Button
        Me.lbCoeffC = New System.Windows.Forms.Label
        Me.btAssignAllChannels = New System.Windows.Forms.Button
        Me.textBoxCoeffC = New System.Windows.Forms.TextBox
        Me.gbTestCoefficienti = New System.Windows.Forms.GroupBox
        Me.lbFormula = New System.Windows.Forms.Label
        Me.txtT1Test = New System.Windows.Forms.TextBox
        Me.btTest = New System.Windows.Forms.Button
        Me.udTestR1 = New System.Windows.Forms.NumericUpDown
        Me.lbR1TestCalculate = New System.Windows.Forms.Label
        Me.lbT1Test = New System.Windows.Forms.Label
        Me.tcCalcoloCoefficienti.SuspendLayout()
        Me.TabPageDaBeta.SuspendLayout()
        CType(Me.udHighRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udLowRange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udBeta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udR25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDaPunti.SuspendLayout()
        CType(Me.udMisuraR3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udMisuraR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udMisuraR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udMisuraTemp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udMisuraTemp3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udMisuraTemp2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbCalcResult.SuspendLayout()
        Me.gbTestCoefficienti.SuspendLayout()
        CType(Me.udTestR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tcCalcoloCoefficienti
        '
        Me.tcCalcoloCoefficienti.Controls.Add(Me.TabPageDaBeta)
        Me.tcCalcoloCoefficienti.Controls.Add(Me.TabPageDaPunti)
        resources.ApplyResources(Me.tcCalcoloCoefficienti, "tcCalcoloCoefficienti")
        Me.tcCalcoloCoefficienti.Name = "tcCalcoloCoefficienti"
        Me.tcCalcoloCoefficienti.SelectedIndex = 0
        '
        'TabPageDaBeta
        '
        Me.TabPageDaBeta.Controls.Add(Me.lbBetaHighUms)
        Me.TabPageDaBeta.Controls.Add(Me.lbBetaLowUms)
        Me.TabPageDaBeta.Controls.Add(Me.lbInfoRange)
        Me.TabPageDaBeta.Controls.Add(Me.btCalcolaDaBeta)
        Me.TabPageDaBeta.Controls.Add(Me.udHighRange)
        Me.TabPageDaBeta.Controls.Add(Me.lbRangeHigh)
        Me.TabPageDaBeta.Controls.Add(Me.udLowRange)
        Me.TabPageDaBeta.Controls.Add(Me.lbRangeLow)
        Me.TabPageDaBeta.Controls.Add(Me.udBeta)
        Me.TabPageDaBeta.Controls.Add(Me.lbBeta)
        Me.TabPageDaBeta.Controls.Add(Me.udR25)
        Me.TabPageDaBeta.Controls.Add(Me.lbR0)
        resources.ApplyResources(Me.TabPageDaBeta, "TabPageDaBeta")
        Me.TabPageDaBeta.Name = "TabPageDaBeta"
        Me.TabPageDaBeta.UseVisualStyleBackColor = True
        '
        'lbBetaHighUms
        '
        resources.ApplyResources(Me.lbBetaHighUms, "lbBetaHighUms")
        Me.lbBetaHighUms.Name = "lbBetaHighUms"
        '
        'lbBetaLowUms
        '
        resources.ApplyResources(Me.lbBetaLowUms, "lbBetaLowUms")
        Me.lbBetaLowUms.Name = "lbBetaLowUms"
        '
        'lbInfoRange
        '
        resources.ApplyResources(Me.lbInfoRange, "lbInfoRange")
        Me.lbInfoRange.Name = "lbInfoRange"
        '
        'btCalcolaDaBeta
        '
        resources.ApplyResources(Me.btCalcolaDaBeta, "btCalcolaDaBeta")
        Me.btCalcolaDaBeta.Name = "btCalcolaDaBeta"
        Me.btCalcolaDaBeta.UseVisualStyleBackColor = True
        '
        'udHighRange
        '
        Me.udHighRange.DecimalPlaces = 10
        resources.ApplyResources(Me.udHighRange, "udHighRange")
        Me.udHighRange.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.udHighRange.Minimum = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.udHighRange.Name = "udHighRange"
        Me.udHighRange.Value = New Decimal(New Integer() {85, 0, 0, 0})
        '
        'lbRangeHigh
        '
        resources.ApplyResources(Me.lbRangeHigh, "lbRangeHigh")
        Me.lbRangeHigh.Name = "lbRangeHigh"
        '
        'udLowRange
        '
        Me.udLowRange.DecimalPlaces = 10
        resources.ApplyResources(Me.udLowRange, "udLowRange")
        Me.udLowRange.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.udLowRange.Name = "udLowRange"
        Me.udLowRange.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'lbRangeLow
        '
        resources.ApplyResources(Me.lbRangeLow, "lbRangeLow")
        Me.lbRangeLow.Name = "lbRangeLow"
        '
        'udBeta
        '
        Me.udBeta.DecimalPlaces = 10
        resources.ApplyResources(Me.udBeta, "udBeta")
        Me.udBeta.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.udBeta.Minimum = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.udBeta.Name = "udBeta"
        Me.udBeta.Value = New Decimal(New Integer() {3900, 0, 0, 0})
        '
        'lbBeta
        '
        resources.ApplyResources(Me.lbBeta, "lbBeta")
        Me.lbBeta.Name = "lbBeta"
        '
        'udR25
        '
        Me.udR25.DecimalPlaces = 10
        resources.ApplyResources(Me.udR25, "udR25")
        Me.udR25.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.udR25.Name = "udR25"
        Me.udR25.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lbR0
        '
        resources.ApplyResources(Me.lbR0, "lbR0")
        Me.lbR0.Name = "lbR0"
        '
        'TabPageDaPunti
        '
        Me.TabPageDaPunti.Controls.Add(Me.udMisuraR3)
        Me.TabPageDaPunti.Controls.Add(Me.lbMisuraR3)
        Me.TabPageDaPunti.Controls.Add(Me.lbMisuraR1)
        Me.TabPageDaPunti.Controls.Add(Me.udMisuraR2)
        Me.TabPageDaPunti.Controls.Add(Me.udMisuraR1)
        Me.TabPageDaPunti.Controls.Add(Me.lbMisuraR2)
        Me.TabPageDaPunti.Controls.Add(Me.udMisuraTemp1)
        Me.TabPageDaPunti.Controls.Add(Me.udMisuraTemp3)
        Me.TabPageDaPunti.Controls.Add(Me.lbMisuraTemp1)
        Me.TabPageDaPunti.Controls.Add(Me.udMisuraTemp2)
        Me.TabPageDaPunti.Controls.Add(Me.lbMisuraTemp3)
        Me.TabPageDaPunti.Controls.Add(Me.lbMisuraTemp2)
        Me.TabPageDaPunti.Controls.Add(Me.btCalcolaDaMisura)
        resources.ApplyResources(Me.TabPageDaPunti, "TabPageDaPunti")
        Me.TabPageDaPunti.Name = "TabPageDaPunti"
        Me.TabPageDaPunti.UseVisualStyleBackColor = True
        '
        'udMisuraR3
        '
        Me.udMisuraR3.DecimalPlaces = 10
        resources.ApplyResources(Me.udMisuraR3, "udMisuraR3")
        Me.udMisuraR3.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.udMisuraR3.Name = "udMisuraR3"
        Me.udMisuraR3.Value = New Decimal(New Integer() {3635, 0, 0, 0})
        '
        'lbMisuraR3
        '
        resources.ApplyResources(Me.lbMisuraR3, "lbMisuraR3")
        Me.lbMisuraR3.Name = "lbMisuraR3"
        '
        'lbMisuraR1
        '
        resources.ApplyResources(Me.lbMisuraR1, "lbMisuraR1")
        Me.lbMisuraR1.Name = "lbMisuraR1"
        '
        'udMisuraR2
        '
        Me.udMisuraR2.DecimalPlaces = 10
        resources.ApplyResources(Me.udMisuraR2, "udMisuraR2")
        Me.udMisuraR2.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.udMisuraR2.Name = "udMisuraR2"
        Me.udMisuraR2.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'udMisuraR1
        '
        Me.udMisuraR1.DecimalPlaces = 10
        resources.ApplyResources(Me.udMisuraR1, "udMisuraR1")
        Me.udMisuraR1.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.udMisuraR1.Minimum = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.udMisuraR1.Name = "udMisuraR1"
        Me.udMisuraR1.Value = New Decimal(New Integer() {32330, 0, 0, 0})
        '
        'lbMisuraR2
        '
        resources.ApplyResources(Me.lbMisuraR2, "lbMisuraR2")
        Me.lbMisuraR2.Name = "lbMisuraR2"
        '
        'udMisuraTemp1
        '
        Me.udMisuraTemp1.DecimalPlaces = 10
        resources.ApplyResources(Me.udMisuraTemp1, "udMisuraTemp1")
        Me.udMisuraTemp1.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.udMisuraTemp1.Minimum = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.udMisuraTemp1.Name = "udMisuraTemp1"
        '
        'udMisuraTemp3
        '
        Me.udMisuraTemp3.DecimalPlaces = 10
        resources.ApplyResources(Me.udMisuraTemp3, "udMisuraTemp3")
        Me.udMisuraTemp3.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.udMisuraTemp3.Name = "udMisuraTemp3"
        Me.udMisuraTemp3.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'lbMisuraTemp1
        '
        resources.ApplyResources(Me.lbMisuraTemp1, "lbMisuraTemp1")
        Me.lbMisuraTemp1.Name = "lbMisuraTemp1"
        '
        'udMisuraTemp2
        '
        Me.udMisuraTemp2.DecimalPlaces = 10
        resources.ApplyResources(Me.udMisuraTemp2, "udMisuraTemp2")
        Me.udMisuraTemp2.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.udMisuraTemp2.Name = "udMisuraTemp2"
        Me.udMisuraTemp2.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'lbMisuraTemp3
        '
        resources.ApplyResources(Me.lbMisuraTemp3, "lbMisuraTemp3")
        Me.lbMisuraTemp3.Name = "lbMisuraTemp3"
        '
        'lbMisuraTemp2
        '
        resources.ApplyResources(Me.lbMisuraTemp2, "lbMisuraTemp2")
        Me.lbMisuraTemp2.Name = "lbMisuraTemp2"
        '
        'btCalcolaDaMisura
        '
        resources.ApplyResources(Me.btCalcolaDaMisura, "btCalcolaDaMisura")
        Me.btCalcolaDaMisura.Name = "btCalcolaDaMisura"
        Me.btCalcolaDaMisura.UseVisualStyleBackColor = True
        '
        'gbCalcResult
        '
        Me.gbCalcResult.Controls.Add(Me.lblScala)
        Me.gbCalcResult.Controls.Add(Me.cbEnableChResX)
        Me.gbCalcResult.Controls.Add(Me.lbCoeffA)
        Me.gbCalcResult.Controls.Add(Me.textBoxCoeffA)
        Me.gbCalcResult.Controls.Add(Me.lbCoeffB)
        Me.gbCalcResult.Controls.Add(Me.cbChannels)
        Me.gbCalcResult.Controls.Add(Me.textBoxCoeffB)
        Me.gbCalcResult.Controls.Add(Me.btAssignOneChannel)
        Me.gbCalcResult.Controls.Add(Me.lbCoeffC)
        Me.gbCalcResult.Controls.Add(Me.btAssignAllChannels)
        Me.gbCalcResult.Controls.Add(Me.textBoxCoeffC)
        resources.ApplyResources(Me.gbCalcResult, "gbCalcResult")
        Me.gbCalcResult.Name = "gbCalcResult"
        Me.gbCalcResult.TabStop = False
        '
        'lblScala
        '
        resources.ApplyResources(Me.lblScala, "lblScala")
        Me.lblScala.Name = "lblScala"
        '
        'cbEnableChResX
        '
        Me.cbEnableChResX.FormattingEnabled = True
        Me.cbEnableChResX.Items.AddRange(New Object() {resources.GetString("cbEnableChResX.Items"), resources.GetString("cbEnableChResX.Items1"), resources.GetString("cbEnableChResX.Items2")})
        resources.ApplyResources(Me.cbEnableChResX, "cbEnableChResX")
        Me.cbEnableChResX.Name = "cbEnableChResX"
        '
        'lbCoeffA
        '
        resources.ApplyResources(Me.lbCoeffA, "lbCoeffA")
        Me.lbCoeffA.Name = "lbCoeffA"
        '
        'textBoxCoeffA
        '
        resources.ApplyResources(Me.textBoxCoeffA, "textBoxCoeffA")
        Me.textBoxCoeffA.Name = "textBoxCoeffA"
        Me.textBoxCoeffA.ReadOnly = True
        '
        'lbCoeffB
        '
        resources.ApplyResources(Me.lbCoeffB, "lbCoeffB")
        Me.lbCoeffB.Name = "lbCoeffB"
        '
        'cbChannels
        '
        Me.cbChannels.DisplayMember = "0"
        resources.ApplyResources(Me.cbChannels, "cbChannels")
        Me.cbChannels.FormattingEnabled = True
        Me.cbChannels.Items.AddRange(New Object() {resources.GetString("cbChannels.Items"), resources.GetString("cbChannels.Items1"), resources.GetString("cbChannels.Items2"), resources.GetString("cbChannels.Items3"), resources.GetString("cbChannels.Items4"), resources.GetString("cbChannels.Items5"), resources.GetString("cbChannels.Items6"), resources.GetString("cbChannels.Items7")})
        Me.cbChannels.Name = "cbChannels"
        '
        'textBoxCoeffB
        '
        resources.ApplyResources(Me.textBoxCoeffB, "textBoxCoeffB")
        Me.textBoxCoeffB.Name = "textBoxCoeffB"
        Me.textBoxCoeffB.ReadOnly = True
        '
        'btAssignOneChannel
        '
        resources.ApplyResources(Me.btAssignOneChannel, "btAssignOneChannel")
        Me.btAssignOneChannel.Name = "btAssignOneChannel"
        Me.btAssignOneChannel.UseVisualStyleBackColor = True
        '
        'lbCoeffC
        '
        resources.ApplyResources(Me.lbCoeffC, "lbCoeffC")
        Me.lbCoeffC.Name = "lbCoeffC"
        '
        'btAssignAllChannels
        '
        resources.ApplyResources(Me.btAssignAllChannels, "btAssignAllChannels")
        Me.btAssignAllChannels.Name = "btAssignAllChannels"
        Me.btAssignAllChannels.UseVisualStyleBackColor = True
        '
        'textBoxCoeffC
        '
        resources.ApplyResources(Me.textBoxCoeffC, "textBoxCoeffC")
        Me.textBoxCoeffC.Name = "textBoxCoeffC"
        Me.textBoxCoeffC.ReadOnly = True
        '
        'gbTestCoefficienti
        '
        Me.gbTestCoefficienti.Controls.Add(Me.lbFormula)
        Me.gbTestCoefficienti.Controls.Add(Me.txtT1Test)
        Me.gbTestCoefficienti.Controls.Add(Me.btTest)
        Me.gbTestCoefficienti.Controls.Add(Me.udTestR1)
        Me.gbTestCoefficienti.Controls.Add(Me.lbR1TestCalculate)
        Me.gbTestCoefficienti.Controls.Add(Me.lbT1Test)
        resources.ApplyResources(Me.gbTestCoefficienti, "gbTestCoefficienti")
        Me.gbTestCoefficienti.Name = "gbTestCoefficienti"
        Me.gbTestCoefficienti.TabStop = False
        '
        'lbFormula
        '
        resources.ApplyResources(Me.lbFormula, "lbFormula")
        Me.lbFormula.Name = "lbFormula"
        '
        'txtT1Test
        '
        resources.ApplyResources(Me.txtT1Test, "txtT1Test")
        Me.txtT1Test.Name = "txtT1Test"
        Me.txtT1Test.ReadOnly = True
        '
        'btTest
        '
        resources.ApplyResources(Me.btTest, "btTest")
        Me.btTest.Name = "btTest"
        Me.btTest.UseVisualStyleBackColor = True
        '
        'udTestR1
        '
        Me.udTestR1.DecimalPlaces = 10
        resources.ApplyResources(Me.udTestR1, "udTestR1")
        Me.udTestR1.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.udTestR1.Minimum = New Decimal(New Integer() {99999999, 0, 0, -2147483648})
        Me.udTestR1.Name = "udTestR1"
        Me.udTestR1.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'lbR1TestCalculate
        '
        resources.ApplyResources(Me.lbR1TestCalculate, "lbR1TestCalculate")
        Me.lbR1TestCalculate.Name = "lbR1TestCalculate"
        '
        'lbT1Test
        '
        resources.ApplyResources(Me.lbT1Test, "lbT1Test")
        Me.lbT1Test.Name = "lbT1Test"
        '
        'frmCoeffZ8NTC
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbCalcResult)
        Me.Controls.Add(Me.gbTestCoefficienti)
        Me.Controls.Add(Me.tcCalcoloCoefficienti)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmCoeffZ8NTC"
        Me.ShowIcon = False
        Me.tcCalcoloCoefficienti.ResumeLayout(False)
        Me.TabPageDaBeta.ResumeLayout(False)
        Me.TabPageDaBeta.PerformLayout()
        CType(Me.udHighRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udLowRange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udBeta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udR25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDaPunti.ResumeLayout(False)
        Me.TabPageDaPunti.PerformLayout()
        CType(Me.udMisuraR3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udMisuraR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udMisuraR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udMisuraTemp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udMisuraTemp3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udMisuraTemp2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbCalcResult.ResumeLayout(False)
        Me.gbCalcResult.PerformLayout()
        Me.gbTestCoefficienti.ResumeLayout(False)
        Me.gbTestCoefficienti.PerformLayout()
        CType(Me.udTestR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tcCalcoloCoefficienti As System.Windows.Forms.TabControl
    Friend WithEvents TabPageDaBeta As System.Windows.Forms.TabPage
    Friend WithEvents TabPageDaPunti As System.Windows.Forms.TabPage
    Friend WithEvents gbCalcResult As System.Windows.Forms.GroupBox
    Private WithEvents lbCoeffA As System.Windows.Forms.Label
    Friend WithEvents textBoxCoeffA As System.Windows.Forms.TextBox
    Private WithEvents lbCoeffB As System.Windows.Forms.Label
    Private WithEvents cbChannels As System.Windows.Forms.ComboBox
    Friend WithEvents textBoxCoeffB As System.Windows.Forms.TextBox
    Friend WithEvents btAssignOneChannel As System.Windows.Forms.Button
    Private WithEvents lbCoeffC As System.Windows.Forms.Label
    Friend WithEvents btAssignAllChannels As System.Windows.Forms.Button
    Friend WithEvents textBoxCoeffC As System.Windows.Forms.TextBox
    Private WithEvents gbTestCoefficienti As System.Windows.Forms.GroupBox
    Private WithEvents lbFormula As System.Windows.Forms.Label
    Private WithEvents txtT1Test As System.Windows.Forms.TextBox
    Private WithEvents btTest As System.Windows.Forms.Button
    Private WithEvents udTestR1 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbR1TestCalculate As System.Windows.Forms.Label
    Private WithEvents lbT1Test As System.Windows.Forms.Label
    Private WithEvents lbBetaHighUms As System.Windows.Forms.Label
    Private WithEvents lbBetaLowUms As System.Windows.Forms.Label
    Private WithEvents lbInfoRange As System.Windows.Forms.Label
    Private WithEvents btCalcolaDaBeta As System.Windows.Forms.Button
    Private WithEvents udHighRange As System.Windows.Forms.NumericUpDown
    Private WithEvents lbRangeHigh As System.Windows.Forms.Label
    Private WithEvents udLowRange As System.Windows.Forms.NumericUpDown
    Private WithEvents lbRangeLow As System.Windows.Forms.Label
    Private WithEvents udBeta As System.Windows.Forms.NumericUpDown
    Private WithEvents lbBeta As System.Windows.Forms.Label
    Private WithEvents udR25 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbR0 As System.Windows.Forms.Label
    Private WithEvents udMisuraR3 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbMisuraR3 As System.Windows.Forms.Label
    Private WithEvents lbMisuraR1 As System.Windows.Forms.Label
    Private WithEvents udMisuraR2 As System.Windows.Forms.NumericUpDown
    Private WithEvents udMisuraR1 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbMisuraR2 As System.Windows.Forms.Label
    Private WithEvents udMisuraTemp1 As System.Windows.Forms.NumericUpDown
    Private WithEvents udMisuraTemp3 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbMisuraTemp1 As System.Windows.Forms.Label
    Private WithEvents udMisuraTemp2 As System.Windows.Forms.NumericUpDown
    Private WithEvents lbMisuraTemp3 As System.Windows.Forms.Label
    Private WithEvents lbMisuraTemp2 As System.Windows.Forms.Label
    Private WithEvents btCalcolaDaMisura As System.Windows.Forms.Button
    Private WithEvents cbEnableChResX As System.Windows.Forms.ComboBox
    Friend WithEvents lblScala As System.Windows.Forms.Label
End Class
End Namespace

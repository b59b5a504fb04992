Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlT201DCHxxxMU_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlT201DCHxxxMU_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbIngressi = New System.Windows.Forms.GroupBox()
        Me.lblCurrentMaxUdm = New System.Windows.Forms.Label()
        Me.lblOutputVoltageUdm = New System.Windows.Forms.Label()
        Me.lblOutputVoltageLbl = New System.Windows.Forms.Label()
        Me.lblOutputVoltage = New System.Windows.Forms.Label()
        Me.lblCurrentMinUdm = New System.Windows.Forms.Label()
        Me.lblCurrentMinLbl = New System.Windows.Forms.Label()
        Me.lblCurrentMin = New System.Windows.Forms.Label()
        Me.btnCurrentMin = New System.Windows.Forms.Button()
        Me.btnCurrentMax = New System.Windows.Forms.Button()
        Me.lblCurrentMaxLbl = New System.Windows.Forms.Label()
        Me.lblCurrentMax = New System.Windows.Forms.Label()
        Me.lblCurrentFloatUdm = New System.Windows.Forms.Label()
        Me.lblCurrentFloatLbl = New System.Windows.Forms.Label()
        Me.lblCurrentFloat = New System.Windows.Forms.Label()
        Me.lblAlarmMax = New System.Windows.Forms.Label()
        Me.lblPreAlarmMin = New System.Windows.Forms.Label()
        Me.lblAlarmMin = New System.Windows.Forms.Label()
        Me.lblPreAlarmMax = New System.Windows.Forms.Label()
        Me.lblPreAlarmInterna = New System.Windows.Forms.Label()
        Me.lblAlarmInterna = New System.Windows.Forms.Label()
        Me.gbStatus = New System.Windows.Forms.GroupBox()
        Me.ledAlarmEsterna = New ZNET.Controlli.Led()
        Me.lblAlarmEsterna = New System.Windows.Forms.Label()
        Me.ledPreAlarmEsterna = New ZNET.Controlli.Led()
        Me.lblPreAlarmEsterna = New System.Windows.Forms.Label()
        Me.ledPreAlarmInterna = New ZNET.Controlli.Led()
        Me.ledPreAlarmMax = New ZNET.Controlli.Led()
        Me.ledAlarmInterna = New ZNET.Controlli.Led()
        Me.ledAlarmMin = New ZNET.Controlli.Led()
        Me.ledAlarmMax = New ZNET.Controlli.Led()
        Me.ledPreAlarmMin = New ZNET.Controlli.Led()
        Me.gbIngressi.SuspendLayout()
        Me.gbStatus.SuspendLayout()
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
        Me.gbIngressi.Controls.Add(Me.lblCurrentMaxUdm)
        Me.gbIngressi.Controls.Add(Me.lblOutputVoltageUdm)
        Me.gbIngressi.Controls.Add(Me.lblOutputVoltageLbl)
        Me.gbIngressi.Controls.Add(Me.lblOutputVoltage)
        Me.gbIngressi.Controls.Add(Me.lblCurrentMinUdm)
        Me.gbIngressi.Controls.Add(Me.lblCurrentMinLbl)
        Me.gbIngressi.Controls.Add(Me.lblCurrentMin)
        Me.gbIngressi.Controls.Add(Me.btnCurrentMin)
        Me.gbIngressi.Controls.Add(Me.btnCurrentMax)
        Me.gbIngressi.Controls.Add(Me.lblCurrentMaxLbl)
        Me.gbIngressi.Controls.Add(Me.lblCurrentMax)
        Me.gbIngressi.Controls.Add(Me.lblCurrentFloatUdm)
        Me.gbIngressi.Controls.Add(Me.lblCurrentFloatLbl)
        Me.gbIngressi.Controls.Add(Me.lblCurrentFloat)
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'lblCurrentMaxUdm
        '
        resources.ApplyResources(Me.lblCurrentMaxUdm, "lblCurrentMaxUdm")
        Me.lblCurrentMaxUdm.Name = "lblCurrentMaxUdm"
        '
        'lblOutputVoltageUdm
        '
        resources.ApplyResources(Me.lblOutputVoltageUdm, "lblOutputVoltageUdm")
        Me.lblOutputVoltageUdm.Name = "lblOutputVoltageUdm"
        '
        'lblOutputVoltageLbl
        '
        resources.ApplyResources(Me.lblOutputVoltageLbl, "lblOutputVoltageLbl")
        Me.lblOutputVoltageLbl.Name = "lblOutputVoltageLbl"
        '
        'lblOutputVoltage
        '
        resources.ApplyResources(Me.lblOutputVoltage, "lblOutputVoltage")
        Me.lblOutputVoltage.BackColor = System.Drawing.SystemColors.Window
        Me.lblOutputVoltage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOutputVoltage.Name = "lblOutputVoltage"
        '
        'lblCurrentMinUdm
        '
        resources.ApplyResources(Me.lblCurrentMinUdm, "lblCurrentMinUdm")
        Me.lblCurrentMinUdm.Name = "lblCurrentMinUdm"
        '
        'lblCurrentMinLbl
        '
        resources.ApplyResources(Me.lblCurrentMinLbl, "lblCurrentMinLbl")
        Me.lblCurrentMinLbl.Name = "lblCurrentMinLbl"
        '
        'lblCurrentMin
        '
        resources.ApplyResources(Me.lblCurrentMin, "lblCurrentMin")
        Me.lblCurrentMin.BackColor = System.Drawing.SystemColors.Window
        Me.lblCurrentMin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentMin.Name = "lblCurrentMin"
        '
        'btnCurrentMin
        '
        resources.ApplyResources(Me.btnCurrentMin, "btnCurrentMin")
        Me.btnCurrentMin.Name = "btnCurrentMin"
        Me.btnCurrentMin.UseVisualStyleBackColor = True
        '
        'btnCurrentMax
        '
        resources.ApplyResources(Me.btnCurrentMax, "btnCurrentMax")
        Me.btnCurrentMax.Name = "btnCurrentMax"
        Me.btnCurrentMax.UseVisualStyleBackColor = True
        '
        'lblCurrentMaxLbl
        '
        resources.ApplyResources(Me.lblCurrentMaxLbl, "lblCurrentMaxLbl")
        Me.lblCurrentMaxLbl.Name = "lblCurrentMaxLbl"
        '
        'lblCurrentMax
        '
        resources.ApplyResources(Me.lblCurrentMax, "lblCurrentMax")
        Me.lblCurrentMax.BackColor = System.Drawing.SystemColors.Window
        Me.lblCurrentMax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentMax.Name = "lblCurrentMax"
        '
        'lblCurrentFloatUdm
        '
        resources.ApplyResources(Me.lblCurrentFloatUdm, "lblCurrentFloatUdm")
        Me.lblCurrentFloatUdm.Name = "lblCurrentFloatUdm"
        '
        'lblCurrentFloatLbl
        '
        resources.ApplyResources(Me.lblCurrentFloatLbl, "lblCurrentFloatLbl")
        Me.lblCurrentFloatLbl.Name = "lblCurrentFloatLbl"
        '
        'lblCurrentFloat
        '
        resources.ApplyResources(Me.lblCurrentFloat, "lblCurrentFloat")
        Me.lblCurrentFloat.BackColor = System.Drawing.SystemColors.Window
        Me.lblCurrentFloat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCurrentFloat.Name = "lblCurrentFloat"
        '
        'lblAlarmMax
        '
        resources.ApplyResources(Me.lblAlarmMax, "lblAlarmMax")
        Me.lblAlarmMax.Name = "lblAlarmMax"
        '
        'lblPreAlarmMin
        '
        resources.ApplyResources(Me.lblPreAlarmMin, "lblPreAlarmMin")
        Me.lblPreAlarmMin.Name = "lblPreAlarmMin"
        '
        'lblAlarmMin
        '
        resources.ApplyResources(Me.lblAlarmMin, "lblAlarmMin")
        Me.lblAlarmMin.Name = "lblAlarmMin"
        '
        'lblPreAlarmMax
        '
        resources.ApplyResources(Me.lblPreAlarmMax, "lblPreAlarmMax")
        Me.lblPreAlarmMax.Name = "lblPreAlarmMax"
        '
        'lblPreAlarmInterna
        '
        resources.ApplyResources(Me.lblPreAlarmInterna, "lblPreAlarmInterna")
        Me.lblPreAlarmInterna.Name = "lblPreAlarmInterna"
        '
        'lblAlarmInterna
        '
        resources.ApplyResources(Me.lblAlarmInterna, "lblAlarmInterna")
        Me.lblAlarmInterna.Name = "lblAlarmInterna"
        '
        'gbStatus
        '
        resources.ApplyResources(Me.gbStatus, "gbStatus")
        Me.gbStatus.Controls.Add(Me.ledAlarmEsterna)
        Me.gbStatus.Controls.Add(Me.lblAlarmEsterna)
        Me.gbStatus.Controls.Add(Me.ledPreAlarmEsterna)
        Me.gbStatus.Controls.Add(Me.lblPreAlarmEsterna)
        Me.gbStatus.Controls.Add(Me.ledPreAlarmInterna)
        Me.gbStatus.Controls.Add(Me.ledPreAlarmMax)
        Me.gbStatus.Controls.Add(Me.lblPreAlarmInterna)
        Me.gbStatus.Controls.Add(Me.lblPreAlarmMax)
        Me.gbStatus.Controls.Add(Me.ledAlarmInterna)
        Me.gbStatus.Controls.Add(Me.lblAlarmMin)
        Me.gbStatus.Controls.Add(Me.lblAlarmInterna)
        Me.gbStatus.Controls.Add(Me.ledAlarmMin)
        Me.gbStatus.Controls.Add(Me.lblPreAlarmMin)
        Me.gbStatus.Controls.Add(Me.ledAlarmMax)
        Me.gbStatus.Controls.Add(Me.ledPreAlarmMin)
        Me.gbStatus.Controls.Add(Me.lblAlarmMax)
        Me.gbStatus.Name = "gbStatus"
        Me.gbStatus.TabStop = False
        '
        'ledAlarmEsterna
        '
        resources.ApplyResources(Me.ledAlarmEsterna, "ledAlarmEsterna")
        Me.ledAlarmEsterna.Name = "ledAlarmEsterna"
        '
        'lblAlarmEsterna
        '
        resources.ApplyResources(Me.lblAlarmEsterna, "lblAlarmEsterna")
        Me.lblAlarmEsterna.Name = "lblAlarmEsterna"
        '
        'ledPreAlarmEsterna
        '
        resources.ApplyResources(Me.ledPreAlarmEsterna, "ledPreAlarmEsterna")
        Me.ledPreAlarmEsterna.Name = "ledPreAlarmEsterna"
        '
        'lblPreAlarmEsterna
        '
        resources.ApplyResources(Me.lblPreAlarmEsterna, "lblPreAlarmEsterna")
        Me.lblPreAlarmEsterna.Name = "lblPreAlarmEsterna"
        '
        'ledPreAlarmInterna
        '
        resources.ApplyResources(Me.ledPreAlarmInterna, "ledPreAlarmInterna")
        Me.ledPreAlarmInterna.Name = "ledPreAlarmInterna"
        '
        'ledPreAlarmMax
        '
        resources.ApplyResources(Me.ledPreAlarmMax, "ledPreAlarmMax")
        Me.ledPreAlarmMax.Name = "ledPreAlarmMax"
        '
        'ledAlarmInterna
        '
        resources.ApplyResources(Me.ledAlarmInterna, "ledAlarmInterna")
        Me.ledAlarmInterna.Name = "ledAlarmInterna"
        '
        'ledAlarmMin
        '
        resources.ApplyResources(Me.ledAlarmMin, "ledAlarmMin")
        Me.ledAlarmMin.Name = "ledAlarmMin"
        '
        'ledAlarmMax
        '
        resources.ApplyResources(Me.ledAlarmMax, "ledAlarmMax")
        Me.ledAlarmMax.Name = "ledAlarmMax"
        '
        'ledPreAlarmMin
        '
        resources.ApplyResources(Me.ledPreAlarmMin, "ledPreAlarmMin")
        Me.ledPreAlarmMin.Name = "ledPreAlarmMin"
        '
        'ctlT201DCHxxx_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbStatus)
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlT201DCHxxx_Test"
        Me.gbIngressi.ResumeLayout(False)
        Me.gbStatus.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents ledAlarmMax As ZNET.Controlli.Led
    Friend WithEvents lblAlarmMax As System.Windows.Forms.Label
    Friend WithEvents ledPreAlarmMin As ZNET.Controlli.Led
    Friend WithEvents lblPreAlarmMin As System.Windows.Forms.Label
    Friend WithEvents ledAlarmMin As ZNET.Controlli.Led
    Friend WithEvents lblAlarmMin As System.Windows.Forms.Label
    Friend WithEvents lblPreAlarmMax As System.Windows.Forms.Label
    Friend WithEvents lblCurrentFloatLbl As System.Windows.Forms.Label
    Friend WithEvents ledPreAlarmMax As ZNET.Controlli.Led
    Friend WithEvents lblCurrentFloat As System.Windows.Forms.Label
    Friend WithEvents lblCurrentFloatUdm As System.Windows.Forms.Label
    Friend WithEvents ledPreAlarmInterna As ZNET.Controlli.Led
    Friend WithEvents lblPreAlarmInterna As System.Windows.Forms.Label
    Friend WithEvents ledAlarmInterna As ZNET.Controlli.Led
    Friend WithEvents lblAlarmInterna As System.Windows.Forms.Label
    Friend WithEvents lblCurrentMaxLbl As System.Windows.Forms.Label
    Friend WithEvents lblCurrentMax As System.Windows.Forms.Label
    Friend WithEvents gbStatus As System.Windows.Forms.GroupBox
    Friend WithEvents ledPreAlarmEsterna As ZNET.Controlli.Led
    Friend WithEvents lblPreAlarmEsterna As System.Windows.Forms.Label
    Friend WithEvents ledAlarmEsterna As ZNET.Controlli.Led
    Friend WithEvents lblAlarmEsterna As System.Windows.Forms.Label
    Friend WithEvents btnCurrentMax As System.Windows.Forms.Button
    Friend WithEvents btnCurrentMin As System.Windows.Forms.Button
    Friend WithEvents lblOutputVoltageUdm As System.Windows.Forms.Label
    Friend WithEvents lblOutputVoltageLbl As System.Windows.Forms.Label
    Friend WithEvents lblOutputVoltage As System.Windows.Forms.Label
    Friend WithEvents lblCurrentMinUdm As System.Windows.Forms.Label
    Friend WithEvents lblCurrentMinLbl As System.Windows.Forms.Label
    Friend WithEvents lblCurrentMin As System.Windows.Forms.Label
    Friend WithEvents lblCurrentMaxUdm As System.Windows.Forms.Label

End Class
End Namespace

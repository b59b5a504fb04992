Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctlZ204_Test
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ204_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox()
        Me.ps = New Landador.Controlli.ProgressSpinning()
        Me.gbIngressi = New System.Windows.Forms.GroupBox()
        Me.lblUdm1 = New System.Windows.Forms.Label()
        Me.ledFlashTaratureError = New ZNET.Controlli.Led()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ledFlashSettingError = New ZNET.Controlli.Led()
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
        resources.ApplyResources(Me.ps, "ps")
        Me.ps.AutoIncrement = False
        Me.ps.BehindTransistionSegmentIsActive = False
        Me.ps.Name = "ps"
        Me.ps.TransistionSegment = 5
        '
        'gbIngressi
        '
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Controls.Add(Me.lblUdm1)
        Me.gbIngressi.Controls.Add(Me.ledFlashTaratureError)
        Me.gbIngressi.Controls.Add(Me.Label2)
        Me.gbIngressi.Controls.Add(Me.Label6)
        Me.gbIngressi.Controls.Add(Me.Label21)
        Me.gbIngressi.Controls.Add(Me.ledFlashSettingError)
        Me.gbIngressi.Controls.Add(Me.lblVrmsFloat)
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'lblUdm1
        '
        resources.ApplyResources(Me.lblUdm1, "lblUdm1")
        Me.lblUdm1.Name = "lblUdm1"
        '
        'ledFlashTaratureError
        '
        resources.ApplyResources(Me.ledFlashTaratureError, "ledFlashTaratureError")
        Me.ledFlashTaratureError.Name = "ledFlashTaratureError"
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
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'ledFlashSettingError
        '
        resources.ApplyResources(Me.ledFlashSettingError, "ledFlashSettingError")
        Me.ledFlashSettingError.Name = "ledFlashSettingError"
        '
        'lblVrmsFloat
        '
        resources.ApplyResources(Me.lblVrmsFloat, "lblVrmsFloat")
        Me.lblVrmsFloat.BackColor = System.Drawing.SystemColors.Window
        Me.lblVrmsFloat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVrmsFloat.Name = "lblVrmsFloat"
        '
        'ctlZ204_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZ204_Test"
        Me.gbIngressi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents lblUdm1 As System.Windows.Forms.Label
    Friend WithEvents ledFlashTaratureError As ZNET.Controlli.Led
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ledFlashSettingError As ZNET.Controlli.Led
    Friend WithEvents lblVrmsFloat As System.Windows.Forms.Label
End Class
End Namespace

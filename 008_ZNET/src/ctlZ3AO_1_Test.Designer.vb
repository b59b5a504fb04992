Imports ZNET.Controlli
Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ3AO_1_Test
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ3AO_1_Test))
        Me.chkAggiorna = New System.Windows.Forms.CheckBox
        Me.ps = New Landador.Controlli.ProgressSpinning
        Me.gbIngressi = New System.Windows.Forms.GroupBox
        Me.lblValore3 = New System.Windows.Forms.Label
        Me.lblTipoUscita3 = New System.Windows.Forms.Label
        Me.lblValore2 = New System.Windows.Forms.Label
        Me.lblTipoUscita2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblValore1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblTipoUscita1 = New System.Windows.Forms.Label
        Me.Output3 = New System.Windows.Forms.NumericUpDown
        Me.Output2 = New System.Windows.Forms.NumericUpDown
        Me.Output1 = New System.Windows.Forms.NumericUpDown
        Me.btnWrite = New System.Windows.Forms.Button
        Me.gbIngressi.SuspendLayout()
        CType(Me.Output3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Output1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.gbIngressi.Controls.Add(Me.lblValore3)
        Me.gbIngressi.Controls.Add(Me.lblTipoUscita3)
        Me.gbIngressi.Controls.Add(Me.lblValore2)
        Me.gbIngressi.Controls.Add(Me.lblTipoUscita2)
        Me.gbIngressi.Controls.Add(Me.Label6)
        Me.gbIngressi.Controls.Add(Me.lblValore1)
        Me.gbIngressi.Controls.Add(Me.Label5)
        Me.gbIngressi.Controls.Add(Me.Label3)
        Me.gbIngressi.Controls.Add(Me.Label25)
        Me.gbIngressi.Controls.Add(Me.Label21)
        Me.gbIngressi.Controls.Add(Me.Label7)
        Me.gbIngressi.Controls.Add(Me.Label2)
        Me.gbIngressi.Controls.Add(Me.Label1)
        Me.gbIngressi.Controls.Add(Me.Label17)
        Me.gbIngressi.Controls.Add(Me.lblTipoUscita1)
        Me.gbIngressi.Controls.Add(Me.Output3)
        Me.gbIngressi.Controls.Add(Me.Output2)
        Me.gbIngressi.Controls.Add(Me.Output1)
        resources.ApplyResources(Me.gbIngressi, "gbIngressi")
        Me.gbIngressi.Name = "gbIngressi"
        Me.gbIngressi.TabStop = False
        '
        'lblValore3
        '
        Me.lblValore3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblValore3, "lblValore3")
        Me.lblValore3.Name = "lblValore3"
        '
        'lblTipoUscita3
        '
        Me.lblTipoUscita3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblTipoUscita3, "lblTipoUscita3")
        Me.lblTipoUscita3.Name = "lblTipoUscita3"
        '
        'lblValore2
        '
        Me.lblValore2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblValore2, "lblValore2")
        Me.lblValore2.Name = "lblValore2"
        '
        'lblTipoUscita2
        '
        Me.lblTipoUscita2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblTipoUscita2, "lblTipoUscita2")
        Me.lblTipoUscita2.Name = "lblTipoUscita2"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'lblValore1
        '
        Me.lblValore1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblValore1, "lblValore1")
        Me.lblValore1.Name = "lblValore1"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'lblTipoUscita1
        '
        Me.lblTipoUscita1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblTipoUscita1, "lblTipoUscita1")
        Me.lblTipoUscita1.Name = "lblTipoUscita1"
        '
        'Output3
        '
        Me.Output3.DecimalPlaces = 2
        resources.ApplyResources(Me.Output3, "Output3")
        Me.Output3.Name = "Output3"
        '
        'Output2
        '
        Me.Output2.DecimalPlaces = 2
        resources.ApplyResources(Me.Output2, "Output2")
        Me.Output2.Name = "Output2"
        '
        'Output1
        '
        Me.Output1.DecimalPlaces = 2
        resources.ApplyResources(Me.Output1, "Output1")
        Me.Output1.Name = "Output1"
        '
        'btnWrite
        '
        resources.ApplyResources(Me.btnWrite, "btnWrite")
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.UseVisualStyleBackColor = True
        '
        'ctlZ3AO_1_Test
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnWrite)
        Me.Controls.Add(Me.gbIngressi)
        Me.Controls.Add(Me.ps)
        Me.Controls.Add(Me.chkAggiorna)
        Me.Name = "ctlZ3AO_1_Test"
        Me.gbIngressi.ResumeLayout(False)
        CType(Me.Output3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Output1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkAggiorna As System.Windows.Forms.CheckBox
    Friend WithEvents ps As Landador.Controlli.ProgressSpinning
    Friend WithEvents gbIngressi As System.Windows.Forms.GroupBox
    Friend WithEvents lblTipoUscita1 As System.Windows.Forms.Label
    Protected WithEvents Output3 As System.Windows.Forms.NumericUpDown
    Protected WithEvents Output2 As System.Windows.Forms.NumericUpDown
    Protected WithEvents Output1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblValore1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblValore3 As System.Windows.Forms.Label
    Friend WithEvents lblTipoUscita3 As System.Windows.Forms.Label
    Friend WithEvents lblValore2 As System.Windows.Forms.Label
    Friend WithEvents lblTipoUscita2 As System.Windows.Forms.Label
    Friend WithEvents btnWrite As System.Windows.Forms.Button

End Class
End Namespace

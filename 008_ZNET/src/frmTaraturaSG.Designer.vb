<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaraturaSG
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaraturaSG))
        Me.wiz = New Landador.Controlli.Wizard()
        Me.wpTara2 = New Landador.Controlli.WizardPage()
        Me.pbTara = New Landador.Controlli.ProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.wpTara3 = New Landador.Controlli.WizardPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.wpIniziale = New Landador.Controlli.WizardPage()
        Me.btnAcquisizioneFS = New System.Windows.Forms.Button()
        Me.btnAcquisizioneTara = New System.Windows.Forms.Button()
        Me.wpFS1 = New Landador.Controlli.WizardPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblPesoNoto = New System.Windows.Forms.Label()
        Me.txtPesoNoto = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.wpFS2 = New Landador.Controlli.WizardPage()
        Me.pbFS = New Landador.Controlli.ProgressBar()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.wpFS3 = New Landador.Controlli.WizardPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.wpTara1 = New Landador.Controlli.WizardPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.wiz.SuspendLayout()
        Me.wpTara2.SuspendLayout()
        Me.wpTara3.SuspendLayout()
        Me.wpIniziale.SuspendLayout()
        Me.wpFS1.SuspendLayout()
        CType(Me.txtPesoNoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wpFS2.SuspendLayout()
        Me.wpFS3.SuspendLayout()
        Me.wpTara1.SuspendLayout()
        Me.SuspendLayout()
        '
        'wiz
        '
        resources.ApplyResources(Me.wiz, "wiz")
        Me.wiz.Controls.Add(Me.wpFS3)
        Me.wiz.Controls.Add(Me.wpFS2)
        Me.wiz.Controls.Add(Me.wpFS1)
        Me.wiz.Controls.Add(Me.wpTara3)
        Me.wiz.Controls.Add(Me.wpTara2)
        Me.wiz.Controls.Add(Me.wpTara1)
        Me.wiz.Controls.Add(Me.wpIniziale)
        Me.wiz.HasHelpButton = False
        Me.wiz.Name = "wiz"
        Me.wiz.Pages.Add(Me.wpIniziale)
        Me.wiz.Pages.Add(Me.wpTara1)
        Me.wiz.Pages.Add(Me.wpTara2)
        Me.wiz.Pages.Add(Me.wpTara3)
        Me.wiz.Pages.Add(Me.wpFS1)
        Me.wiz.Pages.Add(Me.wpFS2)
        Me.wiz.Pages.Add(Me.wpFS3)
        '
        'wpTara2
        '
        Me.wpTara2.Controls.Add(Me.pbTara)
        Me.wpTara2.Controls.Add(Me.Label2)
        Me.wpTara2.HasNextButton = False
        Me.wpTara2.HasPreviousButton = False
        resources.ApplyResources(Me.wpTara2, "wpTara2")
        Me.wpTara2.Name = "wpTara2"
        '
        'pbTara
        '
        Me.pbTara.ForeColor = System.Drawing.Color.Blue
        resources.ApplyResources(Me.pbTara, "pbTara")
        Me.pbTara.Name = "pbTara"
        Me.pbTara.ShowTextType = Landador.Controlli.TextType.Percent
        Me.pbTara.Value = 5
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'wpTara3
        '
        Me.wpTara3.Controls.Add(Me.Label3)
        Me.wpTara3.HasPreviousButton = False
        resources.ApplyResources(Me.wpTara3, "wpTara3")
        Me.wpTara3.IsFinishButton = True
        Me.wpTara3.Name = "wpTara3"
        Me.wpTara3.NextPage = Me.wpIniziale
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'wpIniziale
        '
        Me.wpIniziale.Controls.Add(Me.btnAcquisizioneFS)
        Me.wpIniziale.Controls.Add(Me.btnAcquisizioneTara)
        Me.wpIniziale.HasNextButton = False
        Me.wpIniziale.HasPreviousButton = False
        resources.ApplyResources(Me.wpIniziale, "wpIniziale")
        Me.wpIniziale.Name = "wpIniziale"
        '
        'btnAcquisizioneFS
        '
        resources.ApplyResources(Me.btnAcquisizioneFS, "btnAcquisizioneFS")
        Me.btnAcquisizioneFS.Name = "btnAcquisizioneFS"
        Me.btnAcquisizioneFS.UseVisualStyleBackColor = True
        '
        'btnAcquisizioneTara
        '
        resources.ApplyResources(Me.btnAcquisizioneTara, "btnAcquisizioneTara")
        Me.btnAcquisizioneTara.Name = "btnAcquisizioneTara"
        Me.btnAcquisizioneTara.UseVisualStyleBackColor = True
        '
        'wpFS1
        '
        Me.wpFS1.Controls.Add(Me.Label4)
        Me.wpFS1.Controls.Add(Me.lblPesoNoto)
        Me.wpFS1.Controls.Add(Me.txtPesoNoto)
        Me.wpFS1.Controls.Add(Me.Label9)
        Me.wpFS1.HasPreviousButton = False
        resources.ApplyResources(Me.wpFS1, "wpFS1")
        Me.wpFS1.Name = "wpFS1"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Name = "Label4"
        '
        'lblPesoNoto
        '
        resources.ApplyResources(Me.lblPesoNoto, "lblPesoNoto")
        Me.lblPesoNoto.Name = "lblPesoNoto"
        '
        'txtPesoNoto
        '
        Me.txtPesoNoto.DecimalPlaces = 2
        resources.ApplyResources(Me.txtPesoNoto, "txtPesoNoto")
        Me.txtPesoNoto.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtPesoNoto.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtPesoNoto.Name = "txtPesoNoto"
        Me.txtPesoNoto.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'wpFS2
        '
        Me.wpFS2.Controls.Add(Me.pbFS)
        Me.wpFS2.Controls.Add(Me.Label7)
        Me.wpFS2.HasNextButton = False
        Me.wpFS2.HasPreviousButton = False
        resources.ApplyResources(Me.wpFS2, "wpFS2")
        Me.wpFS2.Name = "wpFS2"
        '
        'pbFS
        '
        Me.pbFS.ForeColor = System.Drawing.Color.Blue
        resources.ApplyResources(Me.pbFS, "pbFS")
        Me.pbFS.Name = "pbFS"
        Me.pbFS.ShowTextType = Landador.Controlli.TextType.Percent
        Me.pbFS.Value = 5
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'wpFS3
        '
        Me.wpFS3.Controls.Add(Me.Label6)
        Me.wpFS3.HasPreviousButton = False
        resources.ApplyResources(Me.wpFS3, "wpFS3")
        Me.wpFS3.IsFinishButton = True
        Me.wpFS3.Name = "wpFS3"
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'wpTara1
        '
        Me.wpTara1.Controls.Add(Me.Label1)
        Me.wpTara1.HasPreviousButton = False
        resources.ApplyResources(Me.wpTara1, "wpTara1")
        Me.wpTara1.Name = "wpTara1"
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'frmTaraturaSG
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.wiz)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTaraturaSG"
        Me.ShowInTaskbar = False
        Me.wiz.ResumeLayout(False)
        Me.wpTara2.ResumeLayout(False)
        Me.wpTara3.ResumeLayout(False)
        Me.wpIniziale.ResumeLayout(False)
        Me.wpFS1.ResumeLayout(False)
        CType(Me.txtPesoNoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wpFS2.ResumeLayout(False)
        Me.wpFS3.ResumeLayout(False)
        Me.wpTara1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wiz As Landador.Controlli.Wizard
    Friend WithEvents wpIniziale As Landador.Controlli.WizardPage
    Friend WithEvents btnAcquisizioneFS As System.Windows.Forms.Button
    Friend WithEvents btnAcquisizioneTara As System.Windows.Forms.Button
    Friend WithEvents wpTara1 As Landador.Controlli.WizardPage
    Friend WithEvents wpFS1 As Landador.Controlli.WizardPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents wpTara2 As Landador.Controlli.WizardPage
    Friend WithEvents wpTara3 As Landador.Controlli.WizardPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pbTara As Landador.Controlli.ProgressBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents wpFS2 As Landador.Controlli.WizardPage
    Friend WithEvents pbFS As Landador.Controlli.ProgressBar
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents wpFS3 As Landador.Controlli.WizardPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblPesoNoto As System.Windows.Forms.Label
    Friend WithEvents txtPesoNoto As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class

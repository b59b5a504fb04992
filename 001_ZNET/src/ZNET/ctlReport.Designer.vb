Namespace ZNET
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlReport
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlReport))
        Me.bp = New Landador.Controlli.BlendPanel()
        Me.chkAutomaticReport = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnRemoveImg = New System.Windows.Forms.Button()
        Me.txtNomeAzienda = New System.Windows.Forms.TextBox()
        Me.gbElementi = New System.Windows.Forms.GroupBox()
        Me.chkAllarmi = New System.Windows.Forms.CheckBox()
        Me.chkTabella = New System.Windows.Forms.CheckBox()
        Me.chkGrafico = New System.Windows.Forms.CheckBox()
        Me.btnLogo = New System.Windows.Forms.Button()
        Me.lblCtrlENTER = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbStampante = New System.Windows.Forms.ComboBox()
        Me.pbLogo = New System.Windows.Forms.PictureBox()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.bp.SuspendLayout()
        Me.gbElementi.SuspendLayout()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bp
        '
        resources.ApplyResources(Me.bp, "bp")
        Me.bp.Controls.Add(Me.chkAutomaticReport)
        Me.bp.Controls.Add(Me.Label5)
        Me.bp.Controls.Add(Me.btnChiudi)
        Me.bp.Controls.Add(Me.Label2)
        Me.bp.Controls.Add(Me.btnRemoveImg)
        Me.bp.Controls.Add(Me.txtNomeAzienda)
        Me.bp.Controls.Add(Me.gbElementi)
        Me.bp.Controls.Add(Me.btnLogo)
        Me.bp.Controls.Add(Me.lblCtrlENTER)
        Me.bp.Controls.Add(Me.Label1)
        Me.bp.Controls.Add(Me.cmbStampante)
        Me.bp.Controls.Add(Me.pbLogo)
        Me.bp.Name = "bp"
        '
        'chkAutomaticReport
        '
        resources.ApplyResources(Me.chkAutomaticReport, "chkAutomaticReport")
        Me.chkAutomaticReport.Name = "chkAutomaticReport"
        Me.chkAutomaticReport.UseVisualStyleBackColor = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'btnChiudi
        '
        resources.ApplyResources(Me.btnChiudi, "btnChiudi")
        Me.btnChiudi.BackColor = System.Drawing.Color.Transparent
        Me.btnChiudi.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'btnRemoveImg
        '
        Me.btnRemoveImg.BackColor = System.Drawing.Color.Lavender
        resources.ApplyResources(Me.btnRemoveImg, "btnRemoveImg")
        Me.btnRemoveImg.Name = "btnRemoveImg"
        Me.btnRemoveImg.UseVisualStyleBackColor = False
        '
        'txtNomeAzienda
        '
        resources.ApplyResources(Me.txtNomeAzienda, "txtNomeAzienda")
        Me.txtNomeAzienda.Name = "txtNomeAzienda"
        '
        'gbElementi
        '
        Me.gbElementi.Controls.Add(Me.chkAllarmi)
        Me.gbElementi.Controls.Add(Me.chkTabella)
        Me.gbElementi.Controls.Add(Me.chkGrafico)
        resources.ApplyResources(Me.gbElementi, "gbElementi")
        Me.gbElementi.Name = "gbElementi"
        Me.gbElementi.TabStop = False
        '
        'chkAllarmi
        '
        resources.ApplyResources(Me.chkAllarmi, "chkAllarmi")
        Me.chkAllarmi.Name = "chkAllarmi"
        Me.chkAllarmi.UseVisualStyleBackColor = True
        '
        'chkTabella
        '
        resources.ApplyResources(Me.chkTabella, "chkTabella")
        Me.chkTabella.Name = "chkTabella"
        Me.chkTabella.UseVisualStyleBackColor = True
        '
        'chkGrafico
        '
        resources.ApplyResources(Me.chkGrafico, "chkGrafico")
        Me.chkGrafico.Name = "chkGrafico"
        Me.chkGrafico.UseVisualStyleBackColor = True
        '
        'btnLogo
        '
        Me.btnLogo.BackColor = System.Drawing.Color.Lavender
        resources.ApplyResources(Me.btnLogo, "btnLogo")
        Me.btnLogo.Name = "btnLogo"
        Me.btnLogo.UseVisualStyleBackColor = False
        '
        'lblCtrlENTER
        '
        resources.ApplyResources(Me.lblCtrlENTER, "lblCtrlENTER")
        Me.lblCtrlENTER.Name = "lblCtrlENTER"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cmbStampante
        '
        Me.cmbStampante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStampante.FormattingEnabled = True
        resources.ApplyResources(Me.cmbStampante, "cmbStampante")
        Me.cmbStampante.Name = "cmbStampante"
        '
        'pbLogo
        '
        Me.pbLogo.BackColor = System.Drawing.Color.Transparent
        Me.pbLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.pbLogo, "pbLogo")
        Me.pbLogo.Name = "pbLogo"
        Me.pbLogo.TabStop = False
        '
        'ofd
        '
        resources.ApplyResources(Me.ofd, "ofd")
        '
        'ctlReport
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.bp)
        Me.Name = "ctlReport"
        Me.Tag = "Guida/menu/Impostazioni generali.htm"
        Me.bp.ResumeLayout(False)
        Me.bp.PerformLayout()
        Me.gbElementi.ResumeLayout(False)
        Me.gbElementi.PerformLayout()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbStampante As System.Windows.Forms.ComboBox
    Friend WithEvents gbElementi As System.Windows.Forms.GroupBox
    Friend WithEvents chkAllarmi As System.Windows.Forms.CheckBox
    Friend WithEvents chkTabella As System.Windows.Forms.CheckBox
    Friend WithEvents chkGrafico As System.Windows.Forms.CheckBox
    Friend WithEvents btnRemoveImg As System.Windows.Forms.Button
    Friend WithEvents lblCtrlENTER As System.Windows.Forms.Label
    Friend WithEvents pbLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btnLogo As System.Windows.Forms.Button
    Friend WithEvents txtNomeAzienda As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkAutomaticReport As System.Windows.Forms.CheckBox
    Friend WithEvents bp As Landador.Controlli.BlendPanel
End Class
End Namespace

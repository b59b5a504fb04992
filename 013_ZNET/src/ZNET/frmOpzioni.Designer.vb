Namespace ZNET
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpzioni
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOpzioni))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.gbInterfaccia = New System.Windows.Forms.GroupBox()
        Me.lblStampanteColore = New System.Windows.Forms.Label()
        Me.gbModo = New System.Windows.Forms.GroupBox()
        Me.rbBW = New System.Windows.Forms.RadioButton()
        Me.rbColori = New System.Windows.Forms.RadioButton()
        Me.cmbStampante = New System.Windows.Forms.ComboBox()
        Me.lblStampante = New System.Windows.Forms.Label()
        Me.lblRiavvio = New System.Windows.Forms.Label()
        Me.cmbLingua = New System.Windows.Forms.ComboBox()
        Me.lblLingua = New System.Windows.Forms.Label()
        Me.lblColoriCasuali = New System.Windows.Forms.Label()
        Me.chkColoriCasuali = New System.Windows.Forms.CheckBox()
        Me.txtNumeroDecimali = New System.Windows.Forms.NumericUpDown()
        Me.lblNumeroDecimali = New System.Windows.Forms.Label()
        Me.lblShowMinMax = New System.Windows.Forms.Label()
        Me.chkShowMinMax = New System.Windows.Forms.CheckBox()
        Me.lblFCG = New System.Windows.Forms.Label()
        Me.lblChartForeColor = New System.Windows.Forms.Label()
        Me.lblBCG = New System.Windows.Forms.Label()
        Me.lblChartBackColor = New System.Windows.Forms.Label()
        Me.lblChartColors = New System.Windows.Forms.Label()
        Me.gbUpdate = New System.Windows.Forms.GroupBox()
        Me.lblSeconds = New System.Windows.Forms.Label()
        Me.txtAutoUpdate = New System.Windows.Forms.NumericUpDown()
        Me.lblAutoUpdate = New System.Windows.Forms.Label()
        Me.ZnetImageList = New Dratefen.Controlli.ZnetImageList()
        Me.btnRemoveImg = New System.Windows.Forms.Button()
        Me.btnLogo = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblLogo = New System.Windows.Forms.Label()
        Me.gbLogo = New System.Windows.Forms.GroupBox()
        Me.pbLogo = New System.Windows.Forms.PictureBox()
        Me.txtNomeAzienda = New System.Windows.Forms.TextBox()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.gbInterfaccia.SuspendLayout()
        Me.gbModo.SuspendLayout()
        CType(Me.txtNumeroDecimali, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUpdate.SuspendLayout()
        CType(Me.txtAutoUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbLogo.SuspendLayout()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'gbInterfaccia
        '
        Me.gbInterfaccia.Controls.Add(Me.lblStampanteColore)
        Me.gbInterfaccia.Controls.Add(Me.gbModo)
        Me.gbInterfaccia.Controls.Add(Me.cmbStampante)
        Me.gbInterfaccia.Controls.Add(Me.lblStampante)
        Me.gbInterfaccia.Controls.Add(Me.lblRiavvio)
        Me.gbInterfaccia.Controls.Add(Me.cmbLingua)
        Me.gbInterfaccia.Controls.Add(Me.lblLingua)
        resources.ApplyResources(Me.gbInterfaccia, "gbInterfaccia")
        Me.gbInterfaccia.Name = "gbInterfaccia"
        Me.gbInterfaccia.TabStop = False
        '
        'lblStampanteColore
        '
        resources.ApplyResources(Me.lblStampanteColore, "lblStampanteColore")
        Me.lblStampanteColore.Name = "lblStampanteColore"
        '
        'gbModo
        '
        Me.gbModo.Controls.Add(Me.rbBW)
        Me.gbModo.Controls.Add(Me.rbColori)
        resources.ApplyResources(Me.gbModo, "gbModo")
        Me.gbModo.Name = "gbModo"
        Me.gbModo.TabStop = False
        '
        'rbBW
        '
        resources.ApplyResources(Me.rbBW, "rbBW")
        Me.rbBW.Name = "rbBW"
        Me.rbBW.UseVisualStyleBackColor = True
        '
        'rbColori
        '
        resources.ApplyResources(Me.rbColori, "rbColori")
        Me.rbColori.Checked = True
        Me.rbColori.Name = "rbColori"
        Me.rbColori.TabStop = True
        Me.rbColori.UseVisualStyleBackColor = True
        '
        'cmbStampante
        '
        Me.cmbStampante.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbStampante, "cmbStampante")
        Me.cmbStampante.FormattingEnabled = True
        Me.cmbStampante.Name = "cmbStampante"
        '
        'lblStampante
        '
        resources.ApplyResources(Me.lblStampante, "lblStampante")
        Me.lblStampante.Name = "lblStampante"
        '
        'lblRiavvio
        '
        resources.ApplyResources(Me.lblRiavvio, "lblRiavvio")
        Me.lblRiavvio.Name = "lblRiavvio"
        '
        'cmbLingua
        '
        Me.cmbLingua.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbLingua, "cmbLingua")
        Me.cmbLingua.FormattingEnabled = True
        Me.cmbLingua.Name = "cmbLingua"
        '
        'lblLingua
        '
        resources.ApplyResources(Me.lblLingua, "lblLingua")
        Me.lblLingua.Name = "lblLingua"
        '
        'lblColoriCasuali
        '
        resources.ApplyResources(Me.lblColoriCasuali, "lblColoriCasuali")
        Me.lblColoriCasuali.Name = "lblColoriCasuali"
        '
        'chkColoriCasuali
        '
        resources.ApplyResources(Me.chkColoriCasuali, "chkColoriCasuali")
        Me.chkColoriCasuali.Name = "chkColoriCasuali"
        Me.chkColoriCasuali.UseVisualStyleBackColor = True
        '
        'txtNumeroDecimali
        '
        resources.ApplyResources(Me.txtNumeroDecimali, "txtNumeroDecimali")
        Me.txtNumeroDecimali.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtNumeroDecimali.Name = "txtNumeroDecimali"
        Me.txtNumeroDecimali.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'lblNumeroDecimali
        '
        resources.ApplyResources(Me.lblNumeroDecimali, "lblNumeroDecimali")
        Me.lblNumeroDecimali.Name = "lblNumeroDecimali"
        '
        'lblShowMinMax
        '
        resources.ApplyResources(Me.lblShowMinMax, "lblShowMinMax")
        Me.lblShowMinMax.Name = "lblShowMinMax"
        '
        'chkShowMinMax
        '
        resources.ApplyResources(Me.chkShowMinMax, "chkShowMinMax")
        Me.chkShowMinMax.Name = "chkShowMinMax"
        Me.chkShowMinMax.UseVisualStyleBackColor = True
        '
        'lblFCG
        '
        resources.ApplyResources(Me.lblFCG, "lblFCG")
        Me.lblFCG.Name = "lblFCG"
        '
        'lblChartForeColor
        '
        Me.lblChartForeColor.BackColor = System.Drawing.Color.Red
        Me.lblChartForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblChartForeColor, "lblChartForeColor")
        Me.lblChartForeColor.Name = "lblChartForeColor"
        '
        'lblBCG
        '
        resources.ApplyResources(Me.lblBCG, "lblBCG")
        Me.lblBCG.Name = "lblBCG"
        '
        'lblChartBackColor
        '
        Me.lblChartBackColor.BackColor = System.Drawing.Color.Red
        Me.lblChartBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblChartBackColor, "lblChartBackColor")
        Me.lblChartBackColor.Name = "lblChartBackColor"
        '
        'lblChartColors
        '
        resources.ApplyResources(Me.lblChartColors, "lblChartColors")
        Me.lblChartColors.Name = "lblChartColors"
        '
        'gbUpdate
        '
        Me.gbUpdate.Controls.Add(Me.lblColoriCasuali)
        Me.gbUpdate.Controls.Add(Me.lblSeconds)
        Me.gbUpdate.Controls.Add(Me.chkColoriCasuali)
        Me.gbUpdate.Controls.Add(Me.txtAutoUpdate)
        Me.gbUpdate.Controls.Add(Me.txtNumeroDecimali)
        Me.gbUpdate.Controls.Add(Me.lblAutoUpdate)
        Me.gbUpdate.Controls.Add(Me.lblNumeroDecimali)
        Me.gbUpdate.Controls.Add(Me.lblChartBackColor)
        Me.gbUpdate.Controls.Add(Me.lblShowMinMax)
        Me.gbUpdate.Controls.Add(Me.lblChartColors)
        Me.gbUpdate.Controls.Add(Me.chkShowMinMax)
        Me.gbUpdate.Controls.Add(Me.lblBCG)
        Me.gbUpdate.Controls.Add(Me.lblFCG)
        Me.gbUpdate.Controls.Add(Me.lblChartForeColor)
        resources.ApplyResources(Me.gbUpdate, "gbUpdate")
        Me.gbUpdate.Name = "gbUpdate"
        Me.gbUpdate.TabStop = False
        '
        'lblSeconds
        '
        resources.ApplyResources(Me.lblSeconds, "lblSeconds")
        Me.lblSeconds.Name = "lblSeconds"
        '
        'txtAutoUpdate
        '
        resources.ApplyResources(Me.txtAutoUpdate, "txtAutoUpdate")
        Me.txtAutoUpdate.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        Me.txtAutoUpdate.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.txtAutoUpdate.Name = "txtAutoUpdate"
        Me.txtAutoUpdate.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'lblAutoUpdate
        '
        resources.ApplyResources(Me.lblAutoUpdate, "lblAutoUpdate")
        Me.lblAutoUpdate.Name = "lblAutoUpdate"
        '
        'btnRemoveImg
        '
        resources.ApplyResources(Me.btnRemoveImg, "btnRemoveImg")
        Me.ZnetImageList.SetImageList(Me.btnRemoveImg, CType(resources.GetObject("btnRemoveImg.ImageList"), Boolean))
        Me.btnRemoveImg.Name = "btnRemoveImg"
        Me.btnRemoveImg.UseVisualStyleBackColor = True
        '
        'btnLogo
        '
        resources.ApplyResources(Me.btnLogo, "btnLogo")
        Me.ZnetImageList.SetImageList(Me.btnLogo, CType(resources.GetObject("btnLogo.ImageList"), Boolean))
        Me.btnLogo.Name = "btnLogo"
        Me.btnLogo.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lblLogo
        '
        resources.ApplyResources(Me.lblLogo, "lblLogo")
        Me.lblLogo.Name = "lblLogo"
        '
        'gbLogo
        '
        Me.gbLogo.Controls.Add(Me.Label1)
        Me.gbLogo.Controls.Add(Me.btnRemoveImg)
        Me.gbLogo.Controls.Add(Me.lblLogo)
        Me.gbLogo.Controls.Add(Me.pbLogo)
        Me.gbLogo.Controls.Add(Me.btnLogo)
        Me.gbLogo.Controls.Add(Me.txtNomeAzienda)
        resources.ApplyResources(Me.gbLogo, "gbLogo")
        Me.gbLogo.Name = "gbLogo"
        Me.gbLogo.TabStop = False
        '
        'pbLogo
        '
        Me.pbLogo.BackColor = System.Drawing.SystemColors.Control
        Me.pbLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.pbLogo, "pbLogo")
        Me.pbLogo.Name = "pbLogo"
        Me.pbLogo.TabStop = False
        '
        'txtNomeAzienda
        '
        resources.ApplyResources(Me.txtNomeAzienda, "txtNomeAzienda")
        Me.txtNomeAzienda.Name = "txtNomeAzienda"
        '
        'ofd
        '
        resources.ApplyResources(Me.ofd, "ofd")
        '
        'frmOpzioni
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.gbLogo)
        Me.Controls.Add(Me.gbUpdate)
        Me.Controls.Add(Me.gbInterfaccia)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnApplica)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOpzioni"
        Me.ShowInTaskbar = False
        Me.gbInterfaccia.ResumeLayout(False)
        Me.gbModo.ResumeLayout(False)
        Me.gbModo.PerformLayout()
        CType(Me.txtNumeroDecimali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbUpdate.ResumeLayout(False)
        Me.gbUpdate.PerformLayout()
        CType(Me.txtAutoUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbLogo.ResumeLayout(False)
        Me.gbLogo.PerformLayout()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblChartColors As System.Windows.Forms.Label
    Private WithEvents lblChartBackColor As System.Windows.Forms.Label
    Friend WithEvents lblFCG As System.Windows.Forms.Label
    Private WithEvents lblChartForeColor As System.Windows.Forms.Label
    Friend WithEvents lblBCG As System.Windows.Forms.Label
    Friend WithEvents lblShowMinMax As System.Windows.Forms.Label
    Friend WithEvents chkShowMinMax As System.Windows.Forms.CheckBox
    Friend WithEvents txtNumeroDecimali As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNumeroDecimali As System.Windows.Forms.Label
    Friend WithEvents lblColoriCasuali As System.Windows.Forms.Label
    Friend WithEvents chkColoriCasuali As System.Windows.Forms.CheckBox
    Friend WithEvents cmbStampante As System.Windows.Forms.ComboBox
    Friend WithEvents lblStampante As System.Windows.Forms.Label
    Friend WithEvents lblStampanteColore As System.Windows.Forms.Label
    Friend WithEvents gbModo As System.Windows.Forms.GroupBox
    Friend WithEvents rbBW As System.Windows.Forms.RadioButton
    Friend WithEvents rbColori As System.Windows.Forms.RadioButton
    Friend WithEvents ZnetImageList As Dratefen.Controlli.ZnetImageList
    Friend WithEvents gbLogo As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRemoveImg As System.Windows.Forms.Button
    Friend WithEvents lblLogo As System.Windows.Forms.Label
    Friend WithEvents pbLogo As System.Windows.Forms.PictureBox
    Friend WithEvents btnLogo As System.Windows.Forms.Button
    Friend WithEvents txtNomeAzienda As System.Windows.Forms.TextBox
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents gbInterfaccia As System.Windows.Forms.GroupBox
    Friend WithEvents lblRiavvio As System.Windows.Forms.Label
    Friend WithEvents cmbLingua As System.Windows.Forms.ComboBox
    Friend WithEvents gbUpdate As System.Windows.Forms.GroupBox
    Friend WithEvents lblAutoUpdate As System.Windows.Forms.Label
    Friend WithEvents txtAutoUpdate As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSeconds As System.Windows.Forms.Label
    Friend WithEvents lblLingua As System.Windows.Forms.Label

End Class
End Namespace

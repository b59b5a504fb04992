Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCanaliCalcolati
    Inherits System.Windows.Forms.UserControl

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents tpDR As System.Windows.Forms.TabPage
    Friend WithEvents grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents ViewDS As ZNET.DataRec.ViewDS
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblCanaliTotali As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx6 As Landador.Controlli.LabelEx
    Friend WithEvents lblCanaliCalcolati As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx4 As Landador.Controlli.LabelEx
    Friend WithEvents lblCanali As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx1 As Landador.Controlli.LabelEx
    Friend WithEvents LabelEx10 As Landador.Controlli.LabelEx
    Friend WithEvents cmbMaxChannels As System.Windows.Forms.ComboBox
    Protected WithEvents btnEliminaCanale As System.Windows.Forms.Button
    Protected WithEvents btnNewChannel As System.Windows.Forms.Button

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCanaliCalcolati))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.lblNomeModulo = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnEliminaCanale = New System.Windows.Forms.Button()
        Me.btnNewChannel = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.tc = New System.Windows.Forms.TabControl()
        Me.tpDR = New System.Windows.Forms.TabPage()
        Me.grd = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.ViewDS = New ZNET.DataRec.ViewDS()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblCanaliTotali = New Landador.Controlli.LabelEx()
        Me.LabelEx6 = New Landador.Controlli.LabelEx()
        Me.lblCanaliCalcolati = New Landador.Controlli.LabelEx()
        Me.LabelEx4 = New Landador.Controlli.LabelEx()
        Me.lblCanali = New Landador.Controlli.LabelEx()
        Me.LabelEx1 = New Landador.Controlli.LabelEx()
        Me.LabelEx10 = New Landador.Controlli.LabelEx()
        Me.cmbMaxChannels = New System.Windows.Forms.ComboBox()
        Me.Panel1.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.tpDR.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ViewDS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        Me.btnApplica.UseVisualStyleBackColor = False
        '
        'lblNomeModulo
        '
        resources.ApplyResources(Me.lblNomeModulo, "lblNomeModulo")
        Me.lblNomeModulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblNomeModulo.Name = "lblNomeModulo"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnEliminaCanale)
        Me.Panel1.Controls.Add(Me.btnNewChannel)
        Me.Panel1.Controls.Add(Me.btnHelp)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.btnApplica)
        Me.Panel1.Controls.Add(Me.lblNomeModulo)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'btnEliminaCanale
        '
        resources.ApplyResources(Me.btnEliminaCanale, "btnEliminaCanale")
        Me.btnEliminaCanale.Name = "btnEliminaCanale"
        '
        'btnNewChannel
        '
        resources.ApplyResources(Me.btnNewChannel, "btnNewChannel")
        Me.btnNewChannel.Name = "btnNewChannel"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpDR)
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        '
        'tpDR
        '
        resources.ApplyResources(Me.tpDR, "tpDR")
        Me.tpDR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tpDR.Controls.Add(Me.grd)
        Me.tpDR.Controls.Add(Me.Panel2)
        Me.tpDR.Name = "tpDR"
        Me.tpDR.Tag = "Guida/Datarecorder/Impostazione ProgettoDATARecorder.html#CANALICALC"
        '
        'grd
        '
        resources.ApplyResources(Me.grd, "grd")
        Me.grd.DataMember = "ChannelsView"
        Me.grd.DataSource = Me.ViewDS
        Me.grd.Images.Add(CType(resources.GetObject("grd.Images"), System.Drawing.Image))
        Me.grd.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.Simple
        Me.grd.Name = "grd"
        Me.grd.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grd.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grd.PreviewInfo.ZoomFactor = 75
        Me.grd.PrintInfo.PageSettings = CType(resources.GetObject("grd.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grd.PropBag = resources.GetString("grd.PropBag")
        '
        'ViewDS
        '
        Me.ViewDS.DataSetName = "ViewDS"
        Me.ViewDS.Locale = New System.Globalization.CultureInfo("en-US")
        Me.ViewDS.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblCanaliTotali)
        Me.Panel2.Controls.Add(Me.LabelEx6)
        Me.Panel2.Controls.Add(Me.lblCanaliCalcolati)
        Me.Panel2.Controls.Add(Me.LabelEx4)
        Me.Panel2.Controls.Add(Me.lblCanali)
        Me.Panel2.Controls.Add(Me.LabelEx1)
        Me.Panel2.Controls.Add(Me.LabelEx10)
        Me.Panel2.Controls.Add(Me.cmbMaxChannels)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'lblCanaliTotali
        '
        CType(Me.lblCanaliTotali, System.Windows.Forms.Label).BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblCanaliTotali, "lblCanaliTotali")
        Me.lblCanaliTotali.Name = "lblCanaliTotali"
        Me.lblCanaliTotali.Style.Border3DType = Landador.Controlli.Border3DTypes.Sunken
        '
        'LabelEx6
        '
        resources.ApplyResources(Me.LabelEx6, "LabelEx6")
        Me.LabelEx6.Name = "LabelEx6"
        '
        'lblCanaliCalcolati
        '
        CType(Me.lblCanaliCalcolati, System.Windows.Forms.Label).BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblCanaliCalcolati, "lblCanaliCalcolati")
        Me.lblCanaliCalcolati.Name = "lblCanaliCalcolati"
        Me.lblCanaliCalcolati.Style.Border3DType = Landador.Controlli.Border3DTypes.Sunken
        '
        'LabelEx4
        '
        resources.ApplyResources(Me.LabelEx4, "LabelEx4")
        Me.LabelEx4.Name = "LabelEx4"
        '
        'lblCanali
        '
        CType(Me.lblCanali, System.Windows.Forms.Label).BackColor = System.Drawing.SystemColors.Window
        resources.ApplyResources(Me.lblCanali, "lblCanali")
        Me.lblCanali.Name = "lblCanali"
        Me.lblCanali.Style.Border3DType = Landador.Controlli.Border3DTypes.Sunken
        '
        'LabelEx1
        '
        resources.ApplyResources(Me.LabelEx1, "LabelEx1")
        Me.LabelEx1.Name = "LabelEx1"
        '
        'LabelEx10
        '
        resources.ApplyResources(Me.LabelEx10, "LabelEx10")
        Me.LabelEx10.Name = "LabelEx10"
        '
        'cmbMaxChannels
        '
        Me.cmbMaxChannels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbMaxChannels, "cmbMaxChannels")
        Me.cmbMaxChannels.Name = "cmbMaxChannels"
        '
        'frmCanaliCalcolati
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmCanaliCalcolati"
        Me.Tag = "Guida/ConfVariabili.htm"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.tpDR.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ViewDS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace

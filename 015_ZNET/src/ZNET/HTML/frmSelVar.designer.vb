Namespace ZNET.HTML
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelVar
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelVar))
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lbModuli = New System.Windows.Forms.ListBox
        Me.grd = New C1.Win.C1TrueDBGrid.C1TrueDBGrid
        Me.TDatiBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DatiVariabili = New ZNET.HTML.DatiVariabili
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDatiBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DatiVariabili, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'lbModuli
        '
        resources.ApplyResources(Me.lbModuli, "lbModuli")
        Me.lbModuli.FormattingEnabled = True
        Me.lbModuli.Name = "lbModuli"
        '
        'grd
        '
        resources.ApplyResources(Me.grd, "grd")
        Me.grd.DataSource = Me.TDatiBindingSource
        Me.grd.Images.Add(CType(resources.GetObject("grd.Images"), System.Drawing.Image))
        Me.grd.MultiSelect = C1.Win.C1TrueDBGrid.MultiSelectEnum.None
        Me.grd.Name = "grd"
        Me.grd.PreviewInfo.Location = New System.Drawing.Point(0, 0)
        Me.grd.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.grd.PreviewInfo.ZoomFactor = 75
        Me.grd.PrintInfo.PageSettings = CType(resources.GetObject("grd.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.grd.PropBag = resources.GetString("grd.PropBag")
        '
        'TDatiBindingSource
        '
        Me.TDatiBindingSource.DataMember = "tDati"
        Me.TDatiBindingSource.DataSource = Me.DatiVariabili
        '
        'DatiVariabili
        '
        Me.DatiVariabili.DataSetName = "DatiVariabili"
        Me.DatiVariabili.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'frmSelVar
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ControlBox = False
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me.lbModuli)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAnnulla)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmSelVar"
        Me.ShowInTaskbar = False
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDatiBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DatiVariabili, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbModuli As System.Windows.Forms.ListBox
    Friend WithEvents grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Friend WithEvents TDatiBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DatiVariabili As ZNET.HTML.DatiVariabili
End Class
End Namespace

Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDownloadAvanzato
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

    Friend WithEvents lvFTP As System.Windows.Forms.ListView
    Friend WithEvents chNome As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents btnUpload As System.Windows.Forms.Button
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents btnModificaFTP As System.Windows.Forms.Button
    Friend WithEvents TT As System.Windows.Forms.ToolTip
    Friend WithEvents btnAggiornaFTP As System.Windows.Forms.Button
    Friend WithEvents btnCreaCartellaFTP As System.Windows.Forms.Button
    Friend WithEvents btnEliminaFTP As System.Windows.Forms.Button
    Friend WithEvents btnModifica As System.Windows.Forms.Button
    Friend WithEvents btnAggiorna As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents expBrowser As Landador.Controlli.ExpBrowser
    Friend WithEvents ExpListColumn1 As Landador.Controlli.ExpListColumn
    Friend WithEvents ExpListColumn2 As Landador.Controlli.ExpListColumn
    Friend WithEvents ExpListColumn3 As Landador.Controlli.ExpListColumn
    Friend WithEvents ExpListColumn4 As Landador.Controlli.ExpListColumn
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chDimensione As System.Windows.Forms.ColumnHeader
    Friend WithEvents chData As System.Windows.Forms.ColumnHeader
    Friend WithEvents mImageList As ZNET.Controlli.DownloadAvanzatoIL
    Friend WithEvents btnHelp As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDownloadAvanzato))
        Dim ExpComboItem1 As Landador.Controlli.ExpComboItem = New Landador.Controlli.ExpComboItem()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnModifica = New System.Windows.Forms.Button()
        Me.btnAggiorna = New System.Windows.Forms.Button()
        Me.btnModificaFTP = New System.Windows.Forms.Button()
        Me.lvFTP = New System.Windows.Forms.ListView()
        Me.chNome = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chDimensione = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chData = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnAggiornaFTP = New System.Windows.Forms.Button()
        Me.btnCreaCartellaFTP = New System.Windows.Forms.Button()
        Me.btnEliminaFTP = New System.Windows.Forms.Button()
        Me.btnDownload = New System.Windows.Forms.Button()
        Me.btnUpload = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.expBrowser = New Landador.Controlli.ExpBrowser()
        Me.ExpListColumn1 = New Landador.Controlli.ExpListColumn()
        Me.ExpListColumn2 = New Landador.Controlli.ExpListColumn()
        Me.ExpListColumn3 = New Landador.Controlli.ExpListColumn()
        Me.ExpListColumn4 = New Landador.Controlli.ExpListColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlFTP = New System.Windows.Forms.Panel()
        Me.lblPWD = New System.Windows.Forms.Label()
        Me.mImageList = New ZNET.Controlli.DownloadAvanzatoIL()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlFTP.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnElimina
        '
        resources.ApplyResources(Me.btnElimina, "btnElimina")
        Me.mImageList.SetImageList(Me.btnElimina, CType(resources.GetObject("btnElimina.ImageList"), Boolean))
        Me.btnElimina.Name = "btnElimina"
        Me.TT.SetToolTip(Me.btnElimina, resources.GetString("btnElimina.ToolTip"))
        '
        'btnModifica
        '
        resources.ApplyResources(Me.btnModifica, "btnModifica")
        Me.mImageList.SetImageList(Me.btnModifica, CType(resources.GetObject("btnModifica.ImageList"), Boolean))
        Me.btnModifica.Name = "btnModifica"
        Me.TT.SetToolTip(Me.btnModifica, resources.GetString("btnModifica.ToolTip"))
        '
        'btnAggiorna
        '
        resources.ApplyResources(Me.btnAggiorna, "btnAggiorna")
        Me.mImageList.SetImageList(Me.btnAggiorna, CType(resources.GetObject("btnAggiorna.ImageList"), Boolean))
        Me.btnAggiorna.Name = "btnAggiorna"
        Me.TT.SetToolTip(Me.btnAggiorna, resources.GetString("btnAggiorna.ToolTip"))
        '
        'btnModificaFTP
        '
        resources.ApplyResources(Me.btnModificaFTP, "btnModificaFTP")
        Me.mImageList.SetImageList(Me.btnModificaFTP, CType(resources.GetObject("btnModificaFTP.ImageList"), Boolean))
        Me.btnModificaFTP.Name = "btnModificaFTP"
        Me.TT.SetToolTip(Me.btnModificaFTP, resources.GetString("btnModificaFTP.ToolTip"))
        '
        'lvFTP
        '
        Me.lvFTP.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chNome, Me.chDimensione, Me.chData})
        resources.ApplyResources(Me.lvFTP, "lvFTP")
        Me.lvFTP.FullRowSelect = True
        Me.lvFTP.HideSelection = False
        Me.lvFTP.Name = "lvFTP"
        Me.mImageList.SetSmallImageList(Me.lvFTP, CType(resources.GetObject("lvFTP.SmallImageList"), Boolean))
        Me.lvFTP.UseCompatibleStateImageBehavior = False
        Me.lvFTP.View = System.Windows.Forms.View.Details
        '
        'chNome
        '
        resources.ApplyResources(Me.chNome, "chNome")
        '
        'chDimensione
        '
        resources.ApplyResources(Me.chDimensione, "chDimensione")
        '
        'chData
        '
        resources.ApplyResources(Me.chData, "chData")
        '
        'btnAggiornaFTP
        '
        resources.ApplyResources(Me.btnAggiornaFTP, "btnAggiornaFTP")
        Me.mImageList.SetImageList(Me.btnAggiornaFTP, CType(resources.GetObject("btnAggiornaFTP.ImageList"), Boolean))
        Me.btnAggiornaFTP.Name = "btnAggiornaFTP"
        Me.TT.SetToolTip(Me.btnAggiornaFTP, resources.GetString("btnAggiornaFTP.ToolTip"))
        '
        'btnCreaCartellaFTP
        '
        resources.ApplyResources(Me.btnCreaCartellaFTP, "btnCreaCartellaFTP")
        Me.mImageList.SetImageList(Me.btnCreaCartellaFTP, CType(resources.GetObject("btnCreaCartellaFTP.ImageList"), Boolean))
        Me.btnCreaCartellaFTP.Name = "btnCreaCartellaFTP"
        Me.TT.SetToolTip(Me.btnCreaCartellaFTP, resources.GetString("btnCreaCartellaFTP.ToolTip"))
        '
        'btnEliminaFTP
        '
        resources.ApplyResources(Me.btnEliminaFTP, "btnEliminaFTP")
        Me.mImageList.SetImageList(Me.btnEliminaFTP, CType(resources.GetObject("btnEliminaFTP.ImageList"), Boolean))
        Me.btnEliminaFTP.Name = "btnEliminaFTP"
        Me.TT.SetToolTip(Me.btnEliminaFTP, resources.GetString("btnEliminaFTP.ToolTip"))
        '
        'btnDownload
        '
        resources.ApplyResources(Me.btnDownload, "btnDownload")
        Me.btnDownload.Name = "btnDownload"
        '
        'btnUpload
        '
        resources.ApplyResources(Me.btnUpload, "btnUpload")
        Me.btnUpload.Name = "btnUpload"
        '
        'btnChiudi
        '
        resources.ApplyResources(Me.btnChiudi, "btnChiudi")
        Me.btnChiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnChiudi.Name = "btnChiudi"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.expBrowser, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlFTP, 2, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnEliminaFTP)
        Me.Panel3.Controls.Add(Me.btnCreaCartellaFTP)
        Me.Panel3.Controls.Add(Me.btnModificaFTP)
        Me.Panel3.Controls.Add(Me.btnAggiornaFTP)
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnElimina)
        Me.Panel2.Controls.Add(Me.btnAggiorna)
        Me.Panel2.Controls.Add(Me.btnModifica)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.btnDownload)
        Me.Panel1.Controls.Add(Me.btnUpload)
        Me.Panel1.Name = "Panel1"
        '
        'expBrowser
        '
        resources.ApplyResources(Me.expBrowser, "expBrowser")
        Me.expBrowser.Columns.AddRange(New Landador.Controlli.ExpListColumn() {Me.ExpListColumn1, Me.ExpListColumn2, Me.ExpListColumn3, Me.ExpListColumn4})
        Me.expBrowser.Name = "expBrowser"
        Me.expBrowser.RootDirectory = Landador.Controlli.ExpTree.StartDir.Desktop
        Me.expBrowser.SelectedComboIndex = 0
        Me.expBrowser.SelectedComboItem = ExpComboItem1
        Me.expBrowser.ShowHiddenFiles = False
        Me.expBrowser.StartUpDirectory = Landador.Controlli.ExpTree.StartDir.Desktop
        Me.expBrowser.Style = Landador.Controlli.ExpComboStyle.Classic
        Me.expBrowser.TileSize = New System.Drawing.Size(200, 80)
        Me.expBrowser.View = Landador.Controlli.ExpListView.Details
        '
        'ExpListColumn1
        '
        Me.ExpListColumn1.ColumnType = Landador.Controlli.ExpListColumnType.Name
        resources.ApplyResources(Me.ExpListColumn1, "ExpListColumn1")
        '
        'ExpListColumn2
        '
        Me.ExpListColumn2.ColumnType = Landador.Controlli.ExpListColumnType.Size
        resources.ApplyResources(Me.ExpListColumn2, "ExpListColumn2")
        '
        'ExpListColumn3
        '
        Me.ExpListColumn3.ColumnType = Landador.Controlli.ExpListColumnType.Type
        resources.ApplyResources(Me.ExpListColumn3, "ExpListColumn3")
        '
        'ExpListColumn4
        '
        Me.ExpListColumn4.ColumnType = Landador.Controlli.ExpListColumnType.DateModified
        resources.ApplyResources(Me.ExpListColumn4, "ExpListColumn4")
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'pnlFTP
        '
        resources.ApplyResources(Me.pnlFTP, "pnlFTP")
        Me.pnlFTP.Controls.Add(Me.lvFTP)
        Me.pnlFTP.Controls.Add(Me.lblPWD)
        Me.pnlFTP.Name = "pnlFTP"
        '
        'lblPWD
        '
        Me.lblPWD.BackColor = System.Drawing.SystemColors.Control
        Me.lblPWD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblPWD, "lblPWD")
        Me.lblPWD.Name = "lblPWD"
        '
        'frmDownloadAvanzato
        '
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnChiudi
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnChiudi)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDownloadAvanzato"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Configuratore/DownloadAvanzato.htm"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlFTP.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlFTP As System.Windows.Forms.Panel
    Friend WithEvents lblPWD As System.Windows.Forms.Label

End Class
End Namespace

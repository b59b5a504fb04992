Namespace ZNET
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctlCanali
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grd As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents lblCalibrazioni As System.Windows.Forms.Label
    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents bp As Landador.Controlli.PanelEx
    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlCanali))
        Me.grd = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miCancella = New System.Windows.Forms.ToolStripMenuItem()
        Me.bsChannelsDataTable = New System.Windows.Forms.BindingSource(Me.components)
        Me.lblCalibrazioni = New System.Windows.Forms.Label()
        Me.bp = New Landador.Controlli.PanelEx()
        Me.btnAddChannelCalcolato = New System.Windows.Forms.Button()
        Me.btnAddChannels = New System.Windows.Forms.Button()
        Me.btnAddChannel = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.ZnetImageList = New Dratefen.Controlli.ZnetImageList()
        Me.btnAddChannels2 = New System.Windows.Forms.Button()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms.SuspendLayout()
        CType(Me.bsChannelsDataTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bp.SuspendLayout()
        Me.SuspendLayout()
        '
        'grd
        '
        Me.grd.AllowDelete = True
        Me.grd.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.grd.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        resources.ApplyResources(Me.grd, "grd")
        Me.grd.AutoGenerateColumns = False
        Me.grd.ContextMenuStrip = Me.cms
        Me.grd.DataSource = Me.bsChannelsDataTable
        Me.grd.ExtendLastCol = True
        Me.grd.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.grd.Name = "grd"
        Me.grd.Rows.Count = 1
        Me.grd.Rows.DefaultSize = 16
        Me.grd.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grd.StyleInfo = resources.GetString("grd.StyleInfo")
        Me.grd.UseCompatibleTextRendering = True
        Me.ZnetImageList.SetImageList(Me.cms, CType(resources.GetObject("cms.ImageList"), Boolean))
        '
        'cms
        '
        Me.cms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miCancella})
        Me.cms.Name = "cms"
        resources.ApplyResources(Me.cms, "cms")
        '
        'miCancella
        '
        resources.ApplyResources(Me.miCancella, "miCancella")
        Me.ZnetImageList.SetImageKeyTSI(Me.miCancella, CType(resources.GetString("miCancella.ImageKeyTSI"), String))
        Me.miCancella.Name = "miCancella"
        '
        'bsChannelsDataTable
        '
        Me.bsChannelsDataTable.DataSource = GetType(ZNET.DataRec.DataRecDS.ChannelsDataTable)
        '
        'lblCalibrazioni
        '
        resources.ApplyResources(Me.lblCalibrazioni, "lblCalibrazioni")
        Me.lblCalibrazioni.BackColor = System.Drawing.Color.Transparent
        Me.lblCalibrazioni.ForeColor = System.Drawing.SystemColors.Window
        Me.lblCalibrazioni.Name = "lblCalibrazioni"
        '
        'bp
        '
        Me.bp.Controls.Add(Me.btnAddChannels2)
        Me.bp.Controls.Add(Me.btnAddChannelCalcolato)
        Me.bp.Controls.Add(Me.btnAddChannels)
        Me.bp.Controls.Add(Me.btnAddChannel)
        Me.bp.Controls.Add(Me.btnChiudi)
        Me.bp.Controls.Add(Me.lblCalibrazioni)
        Me.bp.Controls.Add(Me.grd)
        resources.ApplyResources(Me.bp, "bp")
        Me.bp.Name = "bp"
        Me.bp.Style.Blend.Enabled = True
        '
        'btnAddChannelCalcolato
        '
        resources.ApplyResources(Me.btnAddChannelCalcolato, "btnAddChannelCalcolato")
        Me.btnAddChannelCalcolato.BackColor = System.Drawing.Color.Lavender
        Me.btnAddChannelCalcolato.Name = "btnAddChannelCalcolato"
        Me.btnAddChannelCalcolato.UseVisualStyleBackColor = True
        '
        'btnAddChannels
        '
        resources.ApplyResources(Me.btnAddChannels, "btnAddChannels")
        Me.btnAddChannels.BackColor = System.Drawing.Color.Lavender
        Me.btnAddChannels.Name = "btnAddChannels"
        Me.btnAddChannels.UseVisualStyleBackColor = True
        '
        'btnAddChannel
        '
        resources.ApplyResources(Me.btnAddChannel, "btnAddChannel")
        Me.btnAddChannel.BackColor = System.Drawing.Color.Lavender
        Me.btnAddChannel.Name = "btnAddChannel"
        Me.btnAddChannel.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        resources.ApplyResources(Me.btnChiudi, "btnChiudi")
        Me.btnChiudi.BackColor = System.Drawing.Color.Transparent
        Me.btnChiudi.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'btnAddChannels2
        '
        resources.ApplyResources(Me.btnAddChannels2, "btnAddChannels2")
        Me.btnAddChannels2.BackColor = System.Drawing.Color.Lavender
        Me.btnAddChannels2.Name = "btnAddChannels2"
        Me.btnAddChannels2.UseVisualStyleBackColor = True
        '
        'ctlCanali
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.bp)
        Me.Name = "ctlCanali"
        Me.Tag = "Guida/Menu/Gruppi di Canali.htm"
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms.ResumeLayout(False)
        CType(Me.bsChannelsDataTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAddChannels As Button
    Friend WithEvents btnAddChannel As Button
    Friend WithEvents btnAddChannelCalcolato As Button
    Friend WithEvents ZnetImageList As Dratefen.Controlli.ZnetImageList
    Friend WithEvents cms As ContextMenuStrip
    Friend WithEvents miCancella As ToolStripMenuItem
    Friend WithEvents bsChannelsDataTable As BindingSource
    Friend WithEvents btnAddChannels2 As Button
End Class
End Namespace

Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlVariablesS7
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents tc As System.Windows.Forms.TabControl
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents tpVariabili As System.Windows.Forms.TabPage
    Friend WithEvents btnAddVariable As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlVariablesS7))
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblNomeModulo = New System.Windows.Forms.Label
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.btnAddDataArea = New System.Windows.Forms.Button
        Me.btnAddConnection = New System.Windows.Forms.Button
        Me.btnResetOffset = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnAddVariable = New System.Windows.Forms.Button
        Me.tc = New System.Windows.Forms.TabControl
        Me.tpConnessioni = New System.Windows.Forms.TabPage
        Me.grdConn = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miCancella = New System.Windows.Forms.ToolStripMenuItem
        Me.miSep = New System.Windows.Forms.ToolStripSeparator
        Me.miEsporta = New System.Windows.Forms.ToolStripMenuItem
        Me.miImporta = New System.Windows.Forms.ToolStripMenuItem
        Me.bsS7Connection = New System.Windows.Forms.BindingSource(Me.components)
        Me.tpDataArea = New System.Windows.Forms.TabPage
        Me.grdDataArea = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.bsS7DataArea = New System.Windows.Forms.BindingSource(Me.components)
        Me.tpVariabili = New System.Windows.Forms.TabPage
        Me.grdVariabili = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.bsVariable = New System.Windows.Forms.BindingSource(Me.components)
        Me.ZnetImageList = New Dratefen.Controlli.ZnetImageList
        Me.tv = New System.Windows.Forms.TreeView
        Me.il = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlSX = New System.Windows.Forms.Panel
        Me.pnlBottom.SuspendLayout()
        Me.tc.SuspendLayout()
        Me.tpConnessioni.SuspendLayout()
        CType(Me.grdConn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms.SuspendLayout()
        CType(Me.bsS7Connection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpDataArea.SuspendLayout()
        CType(Me.grdDataArea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsS7DataArea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpVariabili.SuspendLayout()
        CType(Me.grdVariabili, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsVariable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSX.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'lblNomeModulo
        '
        resources.ApplyResources(Me.lblNomeModulo, "lblNomeModulo")
        Me.lblNomeModulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblNomeModulo.Name = "lblNomeModulo"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.btnAddDataArea)
        Me.pnlBottom.Controls.Add(Me.btnAddConnection)
        Me.pnlBottom.Controls.Add(Me.btnResetOffset)
        Me.pnlBottom.Controls.Add(Me.btnHelp)
        Me.pnlBottom.Controls.Add(Me.btnOK)
        Me.pnlBottom.Controls.Add(Me.lblNomeModulo)
        Me.pnlBottom.Controls.Add(Me.btnAddVariable)
        resources.ApplyResources(Me.pnlBottom, "pnlBottom")
        Me.pnlBottom.Name = "pnlBottom"
        '
        'btnAddDataArea
        '
        resources.ApplyResources(Me.btnAddDataArea, "btnAddDataArea")
        Me.btnAddDataArea.Name = "btnAddDataArea"
        '
        'btnAddConnection
        '
        resources.ApplyResources(Me.btnAddConnection, "btnAddConnection")
        Me.btnAddConnection.Name = "btnAddConnection"
        '
        'btnResetOffset
        '
        resources.ApplyResources(Me.btnResetOffset, "btnResetOffset")
        Me.btnResetOffset.Name = "btnResetOffset"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'btnAddVariable
        '
        resources.ApplyResources(Me.btnAddVariable, "btnAddVariable")
        Me.btnAddVariable.Name = "btnAddVariable"
        '
        'tc
        '
        Me.tc.Controls.Add(Me.tpConnessioni)
        Me.tc.Controls.Add(Me.tpDataArea)
        Me.tc.Controls.Add(Me.tpVariabili)
        resources.ApplyResources(Me.tc, "tc")
        Me.tc.Name = "tc"
        Me.tc.SelectedIndex = 0
        Me.tc.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        '
        'tpConnessioni
        '
        Me.tpConnessioni.BackColor = System.Drawing.SystemColors.Control
        Me.tpConnessioni.Controls.Add(Me.grdConn)
        resources.ApplyResources(Me.tpConnessioni, "tpConnessioni")
        Me.tpConnessioni.Name = "tpConnessioni"
        '
        'grdConn
        '
        Me.grdConn.AllowDelete = True
        Me.grdConn.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.grdConn.AllowEditing = False
        Me.grdConn.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.grdConn.AutoGenerateColumns = False
        resources.ApplyResources(Me.grdConn, "grdConn")
        Me.grdConn.ContextMenuStrip = Me.cms
        Me.grdConn.DataSource = Me.bsS7Connection
        Me.grdConn.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Heavy
        Me.grdConn.Name = "grdConn"
        Me.grdConn.Rows.Count = 1
        Me.grdConn.Rows.DefaultSize = 22
        Me.grdConn.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.ZnetImageList.SetImageList(Me.cms, CType(resources.GetObject("cms.ImageList"), Boolean))
        '
        'cms
        '
        Me.cms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miCancella, Me.miSep, Me.miEsporta, Me.miImporta})
        Me.cms.Name = "cms"
        resources.ApplyResources(Me.cms, "cms")
        '
        'miCancella
        '
        resources.ApplyResources(Me.miCancella, "miCancella")
        Me.ZnetImageList.SetImageKeyTSI(Me.miCancella, resources.GetString("miCancella.ImageKeyTSI"))
        Me.miCancella.Name = "miCancella"
        '
        'miSep
        '
        Me.miSep.Name = "miSep"
        resources.ApplyResources(Me.miSep, "miSep")
        '
        'miEsporta
        '
        resources.ApplyResources(Me.miEsporta, "miEsporta")
        Me.ZnetImageList.SetImageKeyTSI(Me.miEsporta, resources.GetString("miEsporta.ImageKeyTSI"))
        Me.miEsporta.Name = "miEsporta"
        '
        'miImporta
        '
        resources.ApplyResources(Me.miImporta, "miImporta")
        Me.ZnetImageList.SetImageKeyTSI(Me.miImporta, resources.GetString("miImporta.ImageKeyTSI"))
        Me.miImporta.Name = "miImporta"
        '
        'bsS7Connection
        '
        Me.bsS7Connection.DataSource = GetType(ZNET.S7.S7_Connection)
        '
        'tpDataArea
        '
        Me.tpDataArea.BackColor = System.Drawing.SystemColors.Control
        Me.tpDataArea.Controls.Add(Me.grdDataArea)
        resources.ApplyResources(Me.tpDataArea, "tpDataArea")
        Me.tpDataArea.Name = "tpDataArea"
        '
        'grdDataArea
        '
        Me.grdDataArea.AllowDelete = True
        Me.grdDataArea.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.grdDataArea.AllowEditing = False
        Me.grdDataArea.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.grdDataArea.AutoGenerateColumns = False
        resources.ApplyResources(Me.grdDataArea, "grdDataArea")
        Me.grdDataArea.ContextMenuStrip = Me.cms
        Me.grdDataArea.DataSource = Me.bsS7DataArea
        Me.grdDataArea.Name = "grdDataArea"
        Me.grdDataArea.Rows.Count = 1
        Me.grdDataArea.Rows.DefaultSize = 22
        Me.grdDataArea.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        '
        'bsS7DataArea
        '
        Me.bsS7DataArea.DataSource = GetType(ZNET.S7.S7_DataArea)
        '
        'tpVariabili
        '
        Me.tpVariabili.Controls.Add(Me.grdVariabili)
        resources.ApplyResources(Me.tpVariabili, "tpVariabili")
        Me.tpVariabili.Name = "tpVariabili"
        Me.tpVariabili.Tag = "Guida/Configuratore/Variabili.htm"
        '
        'grdVariabili
        '
        Me.grdVariabili.AllowDelete = True
        Me.grdVariabili.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.grdVariabili.AllowEditing = False
        Me.grdVariabili.AutoGenerateColumns = False
        resources.ApplyResources(Me.grdVariabili, "grdVariabili")
        Me.grdVariabili.ContextMenuStrip = Me.cms
        Me.grdVariabili.DataSource = Me.bsVariable
        Me.grdVariabili.ExtendLastCol = True
        Me.grdVariabili.Name = "grdVariabili"
        Me.grdVariabili.Rows.Count = 1
        Me.grdVariabili.Rows.DefaultSize = 22
        Me.grdVariabili.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.grdVariabili.StyleInfo = resources.GetString("grdVariabili.StyleInfo")
        '
        'bsVariable
        '
        Me.bsVariable.DataSource = GetType(ZNET.Variabili.Variable)
        '
        'tv
        '
        resources.ApplyResources(Me.tv, "tv")
        Me.tv.FullRowSelect = True
        Me.tv.HideSelection = False
        Me.tv.ItemHeight = 18
        Me.tv.Name = "tv"
        Me.tv.ShowRootLines = False
        '
        'il
        '
        Me.il.ImageStream = CType(resources.GetObject("il.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.il.TransparentColor = System.Drawing.Color.Transparent
        Me.il.Images.SetKeyName(0, "CPU")
        Me.il.Images.SetKeyName(1, "DataBlock")
        '
        'pnlSX
        '
        Me.pnlSX.Controls.Add(Me.tv)
        resources.ApplyResources(Me.pnlSX, "pnlSX")
        Me.pnlSX.Name = "pnlSX"
        '
        'ctlVariablesS7
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.tc)
        Me.Controls.Add(Me.pnlSX)
        Me.Controls.Add(Me.pnlBottom)
        Me.Name = "ctlVariablesS7"
        Me.Tag = "Guida/VariablesS7.htm"
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.tc.ResumeLayout(False)
        Me.tpConnessioni.ResumeLayout(False)
        CType(Me.grdConn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms.ResumeLayout(False)
        CType(Me.bsS7Connection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpDataArea.ResumeLayout(False)
        CType(Me.grdDataArea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsS7DataArea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpVariabili.ResumeLayout(False)
        CType(Me.grdVariabili, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsVariable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSX.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnResetOffset As System.Windows.Forms.Button
    Friend WithEvents cms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents miCancella As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZnetImageList As Dratefen.Controlli.ZnetImageList
    Friend WithEvents miSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents miEsporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miImporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tv As System.Windows.Forms.TreeView
    Friend WithEvents btnAddDataArea As System.Windows.Forms.Button
    Friend WithEvents btnAddConnection As System.Windows.Forms.Button
    Friend WithEvents pnlSX As System.Windows.Forms.Panel
    Friend WithEvents tpConnessioni As System.Windows.Forms.TabPage
    Friend WithEvents tpDataArea As System.Windows.Forms.TabPage
    Friend WithEvents grdConn As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents bsS7Connection As System.Windows.Forms.BindingSource
    Friend WithEvents grdDataArea As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents bsS7DataArea As System.Windows.Forms.BindingSource
    Friend WithEvents grdVariabili As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents bsVariable As System.Windows.Forms.BindingSource
    Friend WithEvents il As System.Windows.Forms.ImageList
End Class
End Namespace

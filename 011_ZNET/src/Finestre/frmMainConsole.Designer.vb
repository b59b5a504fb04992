Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainConsole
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
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainConsole))
    Me.ZnetImageList = New Dratefen.Controlli.ZnetImageList()
    Me.mnu = New System.Windows.Forms.MenuStrip()
    Me.miFile = New System.Windows.Forms.ToolStripMenuItem()
    Me.miFileApri = New System.Windows.Forms.ToolStripMenuItem()
    Me.miFileChiudi = New System.Windows.Forms.ToolStripMenuItem()
    Me.miFileSep1 = New System.Windows.Forms.ToolStripSeparator()
    Me.miFileProgettiRecenti = New System.Windows.Forms.ToolStripMenuItem()
    Me.miFileSep2 = New System.Windows.Forms.ToolStripSeparator()
    Me.miFileEsci = New System.Windows.Forms.ToolStripMenuItem()
    Me.miStrumenti = New System.Windows.Forms.ToolStripMenuItem()
    Me.miStrumentiOpzioniLog = New System.Windows.Forms.ToolStripMenuItem()
    Me.miAiuto = New System.Windows.Forms.ToolStripMenuItem()
    Me.miAiutoGuida = New System.Windows.Forms.ToolStripMenuItem()
    Me.miAiutoSep1 = New System.Windows.Forms.ToolStripSeparator()
    Me.miAiutoLicenza = New System.Windows.Forms.ToolStripMenuItem()
    Me.miAiutoUpdate = New System.Windows.Forms.ToolStripMenuItem()
    Me.miAiutoAbout = New System.Windows.Forms.ToolStripMenuItem()
    Me.tsMain = New System.Windows.Forms.ToolStrip()
    Me.tbApri = New System.Windows.Forms.ToolStripButton()
    Me.tbChiudi = New System.Windows.Forms.ToolStripButton()
    Me.tbSep2 = New System.Windows.Forms.ToolStripSeparator()
    Me.tbEsci = New System.Windows.Forms.ToolStripButton()
    Me.tbGuida = New System.Windows.Forms.ToolStripButton()
    Me.ss = New System.Windows.Forms.StatusStrip()
    Me.sl = New System.Windows.Forms.ToolStripStatusLabel()
    Me.slData = New System.Windows.Forms.ToolStripStatusLabel()
    Me.slOra = New System.Windows.Forms.ToolStripStatusLabel()
    Me.Timer1Secondo = New System.Windows.Forms.Timer(Me.components)
    Me.grid = New C1.Win.C1FlexGrid.C1FlexGrid()
    Me.mnu.SuspendLayout()
    Me.tsMain.SuspendLayout()
    Me.ss.SuspendLayout()
    CType(Me.grid, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'mnu
    '
    Me.ZnetImageList.SetImageList(Me.mnu, True)
    Me.mnu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miFile, Me.miStrumenti, Me.miAiuto})
    Me.mnu.Location = New System.Drawing.Point(0, 0)
    Me.mnu.Name = "mnu"
    Me.mnu.Size = New System.Drawing.Size(609, 24)
    Me.mnu.TabIndex = 17
    Me.mnu.Text = "MenuStrip1"
    '
    'miFile
    '
    Me.miFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miFileApri, Me.miFileChiudi, Me.miFileSep1, Me.miFileProgettiRecenti, Me.miFileSep2, Me.miFileEsci})
    Me.miFile.Name = "miFile"
    Me.miFile.Size = New System.Drawing.Size(37, 20)
    Me.miFile.Text = "&File"
    '
    'miFileApri
    '
    Me.miFileApri.ImageKey = "Open"
    Me.ZnetImageList.SetImageKeyTSI(Me.miFileApri, "Open")
    Me.miFileApri.Name = "miFileApri"
    Me.miFileApri.Size = New System.Drawing.Size(158, 22)
    Me.miFileApri.Text = "&Apri..."
    '
    'miFileChiudi
    '
    Me.miFileChiudi.ImageKey = "Close"
    Me.ZnetImageList.SetImageKeyTSI(Me.miFileChiudi, "Close")
    Me.miFileChiudi.Name = "miFileChiudi"
    Me.miFileChiudi.Size = New System.Drawing.Size(158, 22)
    Me.miFileChiudi.Text = "C&hiudi Progetto"
    Me.miFileChiudi.Visible = False
    '
    'miFileSep1
    '
    Me.miFileSep1.Name = "miFileSep1"
    Me.miFileSep1.Size = New System.Drawing.Size(155, 6)
    '
    'miFileProgettiRecenti
    '
    Me.miFileProgettiRecenti.Name = "miFileProgettiRecenti"
    Me.miFileProgettiRecenti.Size = New System.Drawing.Size(158, 22)
    Me.miFileProgettiRecenti.Text = "Pro&getti recenti"
    '
    'miFileSep2
    '
    Me.miFileSep2.Name = "miFileSep2"
    Me.miFileSep2.Size = New System.Drawing.Size(155, 6)
    '
    'miFileEsci
    '
    Me.miFileEsci.ImageKey = "Exit"
    Me.ZnetImageList.SetImageKeyTSI(Me.miFileEsci, "Exit")
    Me.miFileEsci.Name = "miFileEsci"
    Me.miFileEsci.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
    Me.miFileEsci.Size = New System.Drawing.Size(158, 22)
    Me.miFileEsci.Text = "&Esci"
    '
    'miStrumenti
    '
    Me.miStrumenti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miStrumentiOpzioniLog})
    Me.miStrumenti.Name = "miStrumenti"
    Me.miStrumenti.Size = New System.Drawing.Size(71, 20)
    Me.miStrumenti.Text = "&Strumenti"
    '
    'miStrumentiOpzioniLog
    '
    Me.miStrumentiOpzioniLog.Name = "miStrumentiOpzioniLog"
    Me.miStrumentiOpzioniLog.Size = New System.Drawing.Size(154, 22)
    Me.miStrumentiOpzioniLog.Text = "&Opzioni globali"
    '
    'miAiuto
    '
    Me.miAiuto.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miAiutoGuida, Me.miAiutoSep1, Me.miAiutoLicenza, Me.miAiutoUpdate, Me.miAiutoAbout})
    Me.miAiuto.Name = "miAiuto"
    Me.miAiuto.Size = New System.Drawing.Size(24, 20)
    Me.miAiuto.Text = "&?"
    '
    'miAiutoGuida
    '
    Me.miAiutoGuida.ImageKey = "Help"
    Me.ZnetImageList.SetImageKeyTSI(Me.miAiutoGuida, "Help")
    Me.miAiutoGuida.Name = "miAiutoGuida"
    Me.miAiutoGuida.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
    Me.miAiutoGuida.Size = New System.Drawing.Size(213, 22)
    Me.miAiutoGuida.Text = "&Guida in linea"
    Me.miAiutoGuida.Visible = False
    '
    'miAiutoSep1
    '
    Me.miAiutoSep1.Name = "miAiutoSep1"
    Me.miAiutoSep1.Size = New System.Drawing.Size(210, 6)
    Me.miAiutoSep1.Visible = False
    '
    'miAiutoLicenza
    '
    Me.miAiutoLicenza.Name = "miAiutoLicenza"
    Me.miAiutoLicenza.Size = New System.Drawing.Size(213, 22)
    Me.miAiutoLicenza.Text = "&Licenza ..."
    Me.miAiutoLicenza.Visible = False
    '
    'miAiutoUpdate
    '
    Me.miAiutoUpdate.Name = "miAiutoUpdate"
    Me.miAiutoUpdate.Size = New System.Drawing.Size(213, 22)
    Me.miAiutoUpdate.Text = "&Controlla aggiornamenti..."
    Me.miAiutoUpdate.Visible = False
    '
    'miAiutoAbout
    '
    Me.miAiutoAbout.ImageKey = "IconaApp"
    Me.ZnetImageList.SetImageKeyTSI(Me.miAiutoAbout, "IconaApp")
    Me.miAiutoAbout.Name = "miAiutoAbout"
    Me.miAiutoAbout.Size = New System.Drawing.Size(213, 22)
    Me.miAiutoAbout.Text = "Informazioni su "
    '
    'tsMain
    '
    Me.tsMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
    Me.ZnetImageList.SetImageList(Me.tsMain, True)
    Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tbApri, Me.tbChiudi, Me.tbSep2, Me.tbEsci, Me.tbGuida})
    Me.tsMain.Location = New System.Drawing.Point(0, 24)
    Me.tsMain.Name = "tsMain"
    Me.tsMain.Size = New System.Drawing.Size(609, 25)
    Me.tsMain.TabIndex = 35
    '
    'tbApri
    '
    Me.tbApri.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tbApri.ImageKey = "Open"
    Me.ZnetImageList.SetImageKeyTSI(Me.tbApri, "Open")
    Me.tbApri.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tbApri.Name = "tbApri"
    Me.tbApri.Size = New System.Drawing.Size(23, 22)
    Me.tbApri.Text = "Apri"
    '
    'tbChiudi
    '
    Me.tbChiudi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tbChiudi.ImageKey = "Close"
    Me.ZnetImageList.SetImageKeyTSI(Me.tbChiudi, "Close")
    Me.tbChiudi.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tbChiudi.Name = "tbChiudi"
    Me.tbChiudi.Size = New System.Drawing.Size(23, 22)
    Me.tbChiudi.Text = "Chiude il progetto"
    Me.tbChiudi.Visible = False
    '
    'tbSep2
    '
    Me.tbSep2.Name = "tbSep2"
    Me.tbSep2.Size = New System.Drawing.Size(6, 25)
    '
    'tbEsci
    '
    Me.tbEsci.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tbEsci.ImageKey = "Exit"
    Me.ZnetImageList.SetImageKeyTSI(Me.tbEsci, "Exit")
    Me.tbEsci.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tbEsci.Name = "tbEsci"
    Me.tbEsci.Size = New System.Drawing.Size(23, 22)
    Me.tbEsci.Text = "Chiude l'applicazione"
    '
    'tbGuida
    '
    Me.tbGuida.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.tbGuida.ImageKey = "Help"
    Me.ZnetImageList.SetImageKeyTSI(Me.tbGuida, "Help")
    Me.tbGuida.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.tbGuida.Name = "tbGuida"
    Me.tbGuida.Size = New System.Drawing.Size(23, 22)
    Me.tbGuida.Text = "Guida in linea"
    Me.tbGuida.Visible = False
    '
    'ss
    '
    Me.ss.BackColor = System.Drawing.SystemColors.Control
    Me.ss.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
    Me.ZnetImageList.SetImageList(Me.ss, True)
    Me.ss.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sl, Me.slData, Me.slOra})
    Me.ss.Location = New System.Drawing.Point(0, 437)
    Me.ss.Name = "ss"
    Me.ss.Size = New System.Drawing.Size(609, 24)
    Me.ss.TabIndex = 38
    '
    'sl
    '
    Me.sl.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
    Me.sl.Name = "sl"
    Me.sl.Size = New System.Drawing.Size(385, 22)
    Me.sl.Spring = True
    Me.sl.Text = " "
    '
    'slData
    '
    Me.slData.AutoSize = False
    Me.slData.BackColor = System.Drawing.SystemColors.Window
    Me.slData.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
    Me.slData.Margin = New System.Windows.Forms.Padding(0, 0, -2, 2)
    Me.slData.Name = "slData"
    Me.slData.Size = New System.Drawing.Size(111, 22)
    '
    'slOra
    '
    Me.slOra.AutoSize = False
    Me.slOra.BackColor = System.Drawing.SystemColors.Window
    Me.slOra.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
    Me.slOra.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
    Me.slOra.Name = "slOra"
    Me.slOra.Size = New System.Drawing.Size(100, 22)
    '
    'Timer1Secondo
    '
    Me.Timer1Secondo.Enabled = True
    Me.Timer1Secondo.Interval = 1000
    '
    'grid
    '
    Me.grid.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
    Me.grid.AllowEditing = False
    Me.grid.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
    Me.grid.ColumnInfo = resources.GetString("grid.ColumnInfo")
    Me.grid.Dock = System.Windows.Forms.DockStyle.Fill
    Me.grid.ExtendLastCol = True
    Me.grid.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Heavy
    Me.grid.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.grid.Location = New System.Drawing.Point(0, 49)
    Me.grid.Name = "grid"
    Me.grid.Rows.Count = 1
    Me.grid.Rows.DefaultSize = 26
    Me.grid.Size = New System.Drawing.Size(609, 388)
    Me.grid.TabIndex = 39
    Me.grid.UseCompatibleTextRendering = True
    '
    'frmMainConsole
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(609, 461)
    Me.Controls.Add(Me.grid)
    Me.Controls.Add(Me.ss)
    Me.Controls.Add(Me.tsMain)
    Me.Controls.Add(Me.mnu)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.MaximumSize = New System.Drawing.Size(625, 900)
    Me.MinimumSize = New System.Drawing.Size(625, 300)
    Me.Name = "frmMainConsole"
    Me.Text = " ZNET4 Console"
    Me.mnu.ResumeLayout(False)
    Me.mnu.PerformLayout()
    Me.tsMain.ResumeLayout(False)
    Me.tsMain.PerformLayout()
    Me.ss.ResumeLayout(False)
    Me.ss.PerformLayout()
    CType(Me.grid, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

  Friend WithEvents ZnetImageList As Dratefen.Controlli.ZnetImageList
  Friend WithEvents mnu As System.Windows.Forms.MenuStrip
  Friend WithEvents miFile As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents miFileApri As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents miFileChiudi As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents miFileSep1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents miFileProgettiRecenti As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents miFileSep2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents miFileEsci As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents miStrumenti As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents miStrumentiOpzioniLog As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents miAiuto As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents miAiutoGuida As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents miAiutoSep1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents miAiutoLicenza As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents miAiutoUpdate As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents miAiutoAbout As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
  Friend WithEvents tbApri As System.Windows.Forms.ToolStripButton
  Friend WithEvents tbChiudi As System.Windows.Forms.ToolStripButton
  Friend WithEvents tbSep2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents tbEsci As System.Windows.Forms.ToolStripButton
  Friend WithEvents tbGuida As System.Windows.Forms.ToolStripButton
  Friend WithEvents ss As System.Windows.Forms.StatusStrip
  Friend WithEvents sl As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents slData As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents slOra As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents Timer1Secondo As System.Windows.Forms.Timer
  Friend WithEvents grid As C1.Win.C1FlexGrid.C1FlexGrid
End Class
End Namespace

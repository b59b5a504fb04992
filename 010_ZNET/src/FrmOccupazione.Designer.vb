Partial Class FrmOccupazione
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgOcc As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents colN As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colTipo As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colIndirizzo As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colBlocchi As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colMs As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colScanRate As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents colPerc As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents lblOccTotale As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOccupazione))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.lblOccTotale = New System.Windows.Forms.Label
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.dgOcc = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.colN = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colTipo = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colIndirizzo = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colBlocchi = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colMs = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colScanRate = New System.Windows.Forms.DataGridTextBoxColumn
        Me.colPerc = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Panel1.SuspendLayout()
        CType(Me.dgOcc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnHelp)
        Me.Panel1.Controls.Add(Me.lblOccTotale)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'lblOccTotale
        '
        Me.lblOccTotale.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lblOccTotale, "lblOccTotale")
        Me.lblOccTotale.Name = "lblOccTotale"
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'dgOcc
        '
        Me.dgOcc.AllowNavigation = False
        Me.dgOcc.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dgOcc.CaptionVisible = False
        Me.dgOcc.DataMember = ""
        resources.ApplyResources(Me.dgOcc, "dgOcc")
        Me.dgOcc.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgOcc.Name = "dgOcc"
        Me.dgOcc.ParentRowsVisible = False
        Me.dgOcc.ReadOnly = True
        Me.dgOcc.RowHeadersVisible = False
        Me.dgOcc.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.DataGrid = Me.dgOcc
        Me.DataGridTableStyle1.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.colN, Me.colTipo, Me.colIndirizzo, Me.colBlocchi, Me.colMs, Me.colScanRate, Me.colPerc})
        resources.ApplyResources(Me.DataGridTableStyle1, "DataGridTableStyle1")
        '
        'colN
        '
        resources.ApplyResources(Me.colN, "colN")
        Me.colN.FormatInfo = Nothing
        '
        'colTipo
        '
        resources.ApplyResources(Me.colTipo, "colTipo")
        Me.colTipo.FormatInfo = Nothing
        '
        'colIndirizzo
        '
        resources.ApplyResources(Me.colIndirizzo, "colIndirizzo")
        Me.colIndirizzo.FormatInfo = Nothing
        '
        'colBlocchi
        '
        resources.ApplyResources(Me.colBlocchi, "colBlocchi")
        Me.colBlocchi.FormatInfo = Nothing
        '
        'colMs
        '
        resources.ApplyResources(Me.colMs, "colMs")
        Me.colMs.FormatInfo = Nothing
        '
        'colScanRate
        '
        resources.ApplyResources(Me.colScanRate, "colScanRate")
        Me.colScanRate.FormatInfo = Nothing
        '
        'colPerc
        '
        resources.ApplyResources(Me.colPerc, "colPerc")
        Me.colPerc.FormatInfo = Nothing
        '
        'FrmOccupazione
        '
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.dgOcc)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmOccupazione"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Menu/OccupazioneRete.htm"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgOcc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

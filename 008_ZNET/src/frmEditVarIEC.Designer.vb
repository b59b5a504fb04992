<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditVarIEC
    Inherits System.Windows.Forms.Form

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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents RecordSelector As ZNET.Controlli.RecordSelector
    Protected WithEvents btnSelezionaVariabile As System.Windows.Forms.Button
    Friend WithEvents lblVariableName As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DsVar As ZNET.DS.DsVariabili
    Friend WithEvents TabelleDS1 As ZNET.DS.TabelleDS
    Friend WithEvents cmbTypeID As C1.Win.C1List.C1Combo
    Friend WithEvents txtQuantity As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtThreshold As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtHiLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtLowLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTypeID As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditVarIEC))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnSelezionaVariabile = New System.Windows.Forms.Button
        Me.lblVariableName = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.DsVar = New ZNET.DS.DsVariabili
        Me.txtQuantity = New System.Windows.Forms.NumericUpDown
        Me.txtThreshold = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtHiLimit = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtLowLimit = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTypeID = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbTypeID = New C1.Win.C1List.C1Combo
        Me.TabelleDS1 = New ZNET.DS.TabelleDS
        Me.RecordSelector = New ZNET.Controlli.RecordSelector
        CType(Me.DsVar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHiLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLowLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabelleDS1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Name = "btnOK"
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'btnSelezionaVariabile
        '
        resources.ApplyResources(Me.btnSelezionaVariabile, "btnSelezionaVariabile")
        Me.btnSelezionaVariabile.BackColor = System.Drawing.SystemColors.Control
        Me.btnSelezionaVariabile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelezionaVariabile.Name = "btnSelezionaVariabile"
        Me.btnSelezionaVariabile.UseVisualStyleBackColor = False
        '
        'lblVariableName
        '
        resources.ApplyResources(Me.lblVariableName, "lblVariableName")
        Me.lblVariableName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVariableName.Name = "lblVariableName"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'DsVar
        '
        Me.DsVar.DataSetName = "DsVariabili"
        Me.DsVar.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsVar.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtQuantity
        '
        resources.ApplyResources(Me.txtQuantity, "txtQuantity")
        Me.txtQuantity.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.txtQuantity.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtThreshold
        '
        resources.ApplyResources(Me.txtThreshold, "txtThreshold")
        Me.txtThreshold.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtThreshold.Name = "txtThreshold"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'txtHiLimit
        '
        resources.ApplyResources(Me.txtHiLimit, "txtHiLimit")
        Me.txtHiLimit.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.txtHiLimit.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtHiLimit.Name = "txtHiLimit"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'txtLowLimit
        '
        resources.ApplyResources(Me.txtLowLimit, "txtLowLimit")
        Me.txtLowLimit.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.txtLowLimit.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.txtLowLimit.Name = "txtLowLimit"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'txtAddress
        '
        resources.ApplyResources(Me.txtAddress, "txtAddress")
        Me.txtAddress.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lblTypeID
        '
        resources.ApplyResources(Me.lblTypeID, "lblTypeID")
        Me.lblTypeID.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTypeID.Name = "lblTypeID"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cmbTypeID
        '
        resources.ApplyResources(Me.cmbTypeID, "cmbTypeID")
        Me.cmbTypeID.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.cmbTypeID.AllowColMove = False
        Me.cmbTypeID.CaptionHeight = 17
        Me.cmbTypeID.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbTypeID.ColumnCaptionHeight = 17
        Me.cmbTypeID.ColumnFooterHeight = 17
        Me.cmbTypeID.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.cmbTypeID.ContentHeight = 16
        Me.cmbTypeID.DataSource = Me.TabelleDS1
        Me.cmbTypeID.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cmbTypeID.DisplayMember = "IEC_TypeID.ID"
        Me.cmbTypeID.DropdownPosition = C1.Win.C1List.DropdownPositionEnum.UserDefined
        Me.cmbTypeID.DropDownWidth = 350
        Me.cmbTypeID.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cmbTypeID.EditorFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmbTypeID.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTypeID.EditorHeight = 16
        Me.cmbTypeID.ExtendRightColumn = True
        Me.cmbTypeID.Images.Add(CType(resources.GetObject("cmbTypeID.Images"), System.Drawing.Image))
        Me.cmbTypeID.ItemHeight = 15
        Me.cmbTypeID.LimitToList = True
        Me.cmbTypeID.MatchEntryTimeout = CType(2000, Long)
        Me.cmbTypeID.MaxDropDownItems = CType(16, Short)
        Me.cmbTypeID.MaxLength = 32767
        Me.cmbTypeID.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cmbTypeID.Name = "cmbTypeID"
        Me.cmbTypeID.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cmbTypeID.ValueMember = "IEC_TypeID.ID"
        Me.cmbTypeID.PropBag = resources.GetString("cmbTypeID.PropBag")
        '
        'TabelleDS1
        '
        Me.TabelleDS1.DataSetName = "TabelleDS"
        Me.TabelleDS1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.TabelleDS1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RecordSelector
        '
        resources.ApplyResources(Me.RecordSelector, "RecordSelector")
        Me.RecordSelector.Name = "RecordSelector"
        Me.RecordSelector.ShowRefreshButton = False
        Me.RecordSelector.TipoImmagini = ZNET.Controlli.RecordSelector.ImageType.Color
        '
        'frmEditVarIEC
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTypeID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtHiLimit)
        Me.Controls.Add(Me.btnSelezionaVariabile)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtLowLimit)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblVariableName)
        Me.Controls.Add(Me.txtThreshold)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtQuantity)
        Me.Controls.Add(Me.cmbTypeID)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.RecordSelector)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditVarIEC"
        Me.ShowInTaskbar = False
        CType(Me.DsVar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHiLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLowLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabelleDS1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

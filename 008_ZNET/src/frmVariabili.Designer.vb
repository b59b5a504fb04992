Partial Class frmVariabili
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

    Friend WithEvents mnuProgettoAggiungiVar As System.Windows.Forms.MenuItem
    Friend WithEvents mnuProgettoEliminaVar As System.Windows.Forms.MenuItem
    'Inizializzazione richiesta da Progettazione Windows Form.
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzo As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtIndiceBit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkInvertito As System.Windows.Forms.CheckBox
    Friend WithEvents chkIsTrend As System.Windows.Forms.CheckBox
    Friend WithEvents cmbIndirizzoModulo As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoRegistro As System.Windows.Forms.ComboBox
    Friend WithEvents cmbScritturaMultipla As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoDato As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtElementiArray As System.Windows.Forms.NumericUpDown
    Protected WithEvents btnOK As System.Windows.Forms.Button
    Protected WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents CM As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuProgettoCopiaVar As System.Windows.Forms.MenuItem
    Protected WithEvents btnScegliRegistro As System.Windows.Forms.Button
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Protected WithEvents btnElimina As System.Windows.Forms.Button
    Protected WithEvents btnNuova As System.Windows.Forms.Button
    Protected WithEvents btnCopia As System.Windows.Forms.Button
    Friend WithEvents chkOPC As System.Windows.Forms.CheckBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cmbGruppoOPC As System.Windows.Forms.ComboBox
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Protected WithEvents btnScegliVariabile As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader

    'Richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVariabili))
        Me.mnuProgettoAggiungiVar = New System.Windows.Forms.MenuItem()
        Me.mnuProgettoEliminaVar = New System.Windows.Forms.MenuItem()
        Me.mnuProgettoCopiaVar = New System.Windows.Forms.MenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnScegliVariabile = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cmbGruppoOPC = New System.Windows.Forms.ComboBox()
        Me.chkOPC = New System.Windows.Forms.CheckBox()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnNuova = New System.Windows.Forms.Button()
        Me.btnCopia = New System.Windows.Forms.Button()
        Me.lblNomeModulo = New System.Windows.Forms.Label()
        Me.btnScegliRegistro = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtElementiArray = New System.Windows.Forms.NumericUpDown()
        Me.chkIsTrend = New System.Windows.Forms.CheckBox()
        Me.chkInvertito = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtIndiceBit = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbTipoDato = New System.Windows.Forms.ComboBox()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbScritturaMultipla = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtIndirizzo = New Landador.Controlli.RegExTextBox2()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbIndirizzoModulo = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtNome = New Landador.Controlli.RegExTextBox2()
        Me.cmbTipoRegistro = New System.Windows.Forms.ComboBox()
        Me.lv = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CM = New System.Windows.Forms.ContextMenu()
        Me.Panel1.SuspendLayout()
        CType(Me.txtElementiArray, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndiceBit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuProgettoAggiungiVar
        '
        Me.mnuProgettoAggiungiVar.Index = 0
        resources.ApplyResources(Me.mnuProgettoAggiungiVar, "mnuProgettoAggiungiVar")
        '
        'mnuProgettoEliminaVar
        '
        Me.mnuProgettoEliminaVar.Index = 1
        resources.ApplyResources(Me.mnuProgettoEliminaVar, "mnuProgettoEliminaVar")
        '
        'mnuProgettoCopiaVar
        '
        Me.mnuProgettoCopiaVar.Index = 2
        resources.ApplyResources(Me.mnuProgettoCopiaVar, "mnuProgettoCopiaVar")
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.btnScegliVariabile)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.cmbGruppoOPC)
        Me.Panel1.Controls.Add(Me.chkOPC)
        Me.Panel1.Controls.Add(Me.btnElimina)
        Me.Panel1.Controls.Add(Me.btnNuova)
        Me.Panel1.Controls.Add(Me.btnCopia)
        Me.Panel1.Controls.Add(Me.lblNomeModulo)
        Me.Panel1.Controls.Add(Me.btnScegliRegistro)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtElementiArray)
        Me.Panel1.Controls.Add(Me.chkIsTrend)
        Me.Panel1.Controls.Add(Me.chkInvertito)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtIndiceBit)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.cmbTipoDato)
        Me.Panel1.Controls.Add(Me.btnApplica)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.cmbScritturaMultipla)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.txtIndirizzo)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmbIndirizzoModulo)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.txtNome)
        Me.Panel1.Controls.Add(Me.cmbTipoRegistro)
        Me.Panel1.Name = "Panel1"
        '
        'btnScegliVariabile
        '
        Me.btnScegliVariabile.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnScegliVariabile, "btnScegliVariabile")
        Me.btnScegliVariabile.Name = "btnScegliVariabile"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'cmbGruppoOPC
        '
        Me.cmbGruppoOPC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbGruppoOPC, "cmbGruppoOPC")
        Me.cmbGruppoOPC.Name = "cmbGruppoOPC"
        '
        'chkOPC
        '
        resources.ApplyResources(Me.chkOPC, "chkOPC")
        Me.chkOPC.Name = "chkOPC"
        '
        'btnElimina
        '
        resources.ApplyResources(Me.btnElimina, "btnElimina")
        Me.btnElimina.BackColor = System.Drawing.SystemColors.Control
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.UseVisualStyleBackColor = False
        '
        'btnNuova
        '
        resources.ApplyResources(Me.btnNuova, "btnNuova")
        Me.btnNuova.BackColor = System.Drawing.SystemColors.Control
        Me.btnNuova.Name = "btnNuova"
        Me.btnNuova.UseVisualStyleBackColor = False
        '
        'btnCopia
        '
        resources.ApplyResources(Me.btnCopia, "btnCopia")
        Me.btnCopia.BackColor = System.Drawing.SystemColors.Control
        Me.btnCopia.Name = "btnCopia"
        Me.btnCopia.UseVisualStyleBackColor = False
        '
        'lblNomeModulo
        '
        resources.ApplyResources(Me.lblNomeModulo, "lblNomeModulo")
        Me.lblNomeModulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblNomeModulo.Name = "lblNomeModulo"
        '
        'btnScegliRegistro
        '
        Me.btnScegliRegistro.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btnScegliRegistro, "btnScegliRegistro")
        Me.btnScegliRegistro.Name = "btnScegliRegistro"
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
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txtElementiArray
        '
        resources.ApplyResources(Me.txtElementiArray, "txtElementiArray")
        Me.txtElementiArray.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtElementiArray.Name = "txtElementiArray"
        Me.txtElementiArray.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkIsTrend
        '
        resources.ApplyResources(Me.chkIsTrend, "chkIsTrend")
        Me.chkIsTrend.Name = "chkIsTrend"
        '
        'chkInvertito
        '
        resources.ApplyResources(Me.chkInvertito, "chkInvertito")
        Me.chkInvertito.Name = "chkInvertito"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'txtIndiceBit
        '
        resources.ApplyResources(Me.txtIndiceBit, "txtIndiceBit")
        Me.txtIndiceBit.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.txtIndiceBit.Name = "txtIndiceBit"
        Me.txtIndiceBit.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'cmbTipoDato
        '
        Me.cmbTipoDato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDato, "cmbTipoDato")
        Me.cmbTipoDato.Name = "cmbTipoDato"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'cmbScritturaMultipla
        '
        Me.cmbScritturaMultipla.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbScritturaMultipla, "cmbScritturaMultipla")
        Me.cmbScritturaMultipla.Name = "cmbScritturaMultipla"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtIndirizzo
        '
        resources.ApplyResources(Me.txtIndirizzo, "txtIndirizzo")
        Me.txtIndirizzo.MaxValue = "9999"
        Me.txtIndirizzo.MinValue = "1"
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Pattern = "^(-?[0-9]+)$"
        Me.txtIndirizzo.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.INTERO_INFSUP
        Me.txtIndirizzo.RegExType = Landador.RegularExpressions.RegExp.Patterns.INTERO_INFSUP
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cmbIndirizzoModulo
        '
        Me.cmbIndirizzoModulo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbIndirizzoModulo, "cmbIndirizzoModulo")
        Me.cmbIndirizzoModulo.Name = "cmbIndirizzoModulo"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'txtNome
        '
        resources.ApplyResources(Me.txtNome, "txtNome")
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Pattern = "^(\w{1,64})$"
        '
        'cmbTipoRegistro
        '
        Me.cmbTipoRegistro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoRegistro, "cmbTipoRegistro")
        Me.cmbTipoRegistro.Name = "cmbTipoRegistro"
        '
        'lv
        '
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader8, Me.ColumnHeader7, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.lv.ContextMenu = Me.CM
        resources.ApplyResources(Me.lv, "lv")
        Me.lv.Name = "lv"
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        resources.ApplyResources(Me.ColumnHeader1, "ColumnHeader1")
        '
        'ColumnHeader2
        '
        resources.ApplyResources(Me.ColumnHeader2, "ColumnHeader2")
        '
        'ColumnHeader3
        '
        resources.ApplyResources(Me.ColumnHeader3, "ColumnHeader3")
        '
        'ColumnHeader4
        '
        resources.ApplyResources(Me.ColumnHeader4, "ColumnHeader4")
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
        '
        'ColumnHeader8
        '
        resources.ApplyResources(Me.ColumnHeader8, "ColumnHeader8")
        '
        'ColumnHeader7
        '
        resources.ApplyResources(Me.ColumnHeader7, "ColumnHeader7")
        '
        'ColumnHeader9
        '
        resources.ApplyResources(Me.ColumnHeader9, "ColumnHeader9")
        '
        'ColumnHeader10
        '
        resources.ApplyResources(Me.ColumnHeader10, "ColumnHeader10")
        '
        'ColumnHeader11
        '
        resources.ApplyResources(Me.ColumnHeader11, "ColumnHeader11")
        '
        'ColumnHeader12
        '
        resources.ApplyResources(Me.ColumnHeader12, "ColumnHeader12")
        '
        'CM
        '
        Me.CM.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuProgettoAggiungiVar, Me.mnuProgettoEliminaVar, Me.mnuProgettoCopiaVar})
        '
        'frmVariabili
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.lv)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVariabili"
        Me.ShowInTaskbar = False
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.txtElementiArray, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndiceBit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

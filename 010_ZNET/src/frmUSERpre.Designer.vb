Partial Class frmUSERpre
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As TD.SandDock.TabPage
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents TC As TD.SandDock.TabControl
    Friend WithEvents pnlPulsanti As System.Windows.Forms.Panel
    Friend WithEvents TabPage3 As TD.SandDock.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cmbGruppoOPC As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtElementiArray As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoDato As System.Windows.Forms.ComboBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzo As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
    Friend WithEvents cmbTipoRegistro As System.Windows.Forms.ComboBox
    Friend WithEvents chkOPC As System.Windows.Forms.CheckBox
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtDescrizione As Landador.Controlli.RegExTextBox2
    Friend WithEvents chkIsaGraf As System.Windows.Forms.CheckBox
    Friend WithEvents chkMovicon As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CM As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuCMAggiungiVar As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCMEliminaVar As System.Windows.Forms.MenuItem
    Protected WithEvents btnAggiornaVar As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtNetworkAddress As System.Windows.Forms.NumericUpDown
    Protected WithEvents Label1 As System.Windows.Forms.Label
    Protected WithEvents txtScanRate As Landador.Controlli.RegExTextBox2
    Protected WithEvents Label2 As System.Windows.Forms.Label
    Protected WithEvents Label3 As System.Windows.Forms.Label
    Protected WithEvents txtIndirizzoModulo As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtBloccoMassimo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Protected WithEvents btnAggiungiVar As System.Windows.Forms.Button
    Friend WithEvents chkIsInputIsaGraf As System.Windows.Forms.CheckBox
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Protected WithEvents btnElimina As System.Windows.Forms.Button
    Protected WithEvents btnNuova As System.Windows.Forms.Button
    Protected WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkInverted As System.Windows.Forms.CheckBox
    Protected WithEvents Label5 As System.Windows.Forms.Label
    Protected WithEvents txtRefreshTime As Landador.Controlli.RegExTextBox2

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUSERpre))
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.TC = New TD.SandDock.TabControl
        Me.TabPage2 = New TD.SandDock.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtRefreshTime = New Landador.Controlli.RegExTextBox2
        Me.chkInverted = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBloccoMassimo = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtIndirizzoModulo = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtScanRate = New Landador.Controlli.RegExTextBox2
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabPage3 = New TD.SandDock.TabPage
        Me.lv = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.CM = New System.Windows.Forms.ContextMenu
        Me.mnuCMAggiungiVar = New System.Windows.Forms.MenuItem
        Me.mnuCMEliminaVar = New System.Windows.Forms.MenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtNetworkAddress = New System.Windows.Forms.NumericUpDown
        Me.btnElimina = New System.Windows.Forms.Button
        Me.btnNuova = New System.Windows.Forms.Button
        Me.chkIsInputIsaGraf = New System.Windows.Forms.CheckBox
        Me.btnAggiungiVar = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.btnAggiornaVar = New System.Windows.Forms.Button
        Me.chkMovicon = New System.Windows.Forms.CheckBox
        Me.chkIsaGraf = New System.Windows.Forms.CheckBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtDescrizione = New Landador.Controlli.RegExTextBox2
        Me.Label33 = New System.Windows.Forms.Label
        Me.cmbGruppoOPC = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtElementiArray = New System.Windows.Forms.NumericUpDown
        Me.chkOPC = New System.Windows.Forms.CheckBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.cmbTipoDato = New System.Windows.Forms.ComboBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtIndirizzo = New Landador.Controlli.RegExTextBox2
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtNome = New Landador.Controlli.RegExTextBox2
        Me.cmbTipoRegistro = New System.Windows.Forms.ComboBox
        Me.btnApplica = New System.Windows.Forms.Button
        Me.pnlPulsanti = New System.Windows.Forms.Panel
        Me.lblNomeModulo = New System.Windows.Forms.Label
        Me.TC.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.txtBloccoMassimo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzoModulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.txtNetworkAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtElementiArray, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPulsanti.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.BackColor = System.Drawing.SystemColors.Control
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'TC
        '
        Me.TC.Controls.Add(Me.TabPage2)
        Me.TC.Controls.Add(Me.TabPage3)
        resources.ApplyResources(Me.TC, "TC")
        Me.TC.Name = "TC"
        Me.TC.Renderer = New TD.SandDock.Rendering.WhidbeyRenderer
        Me.TC.TabLayout = TD.SandDock.TabLayout.SingleLineVariable
        '
        'TabPage2
        '
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.txtRefreshTime)
        Me.TabPage2.Controls.Add(Me.chkInverted)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Controls.Add(Me.txtBloccoMassimo)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.txtIndirizzoModulo)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.txtScanRate)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Name = "TabPage2"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'txtRefreshTime
        '
        resources.ApplyResources(Me.txtRefreshTime, "txtRefreshTime")
        Me.txtRefreshTime.MaxValue = "65535"
        Me.txtRefreshTime.MinValue = "0"
        Me.txtRefreshTime.Name = "txtRefreshTime"
        Me.txtRefreshTime.Pattern = "^(-?[0-9]+)$"
        Me.txtRefreshTime.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Intero
        Me.txtRefreshTime.RegExType = Landador.RegularExpressions.RegExp.Patterns.Intero
        '
        'chkInverted
        '
        resources.ApplyResources(Me.chkInverted, "chkInverted")
        Me.chkInverted.Name = "chkInverted"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'txtBloccoMassimo
        '
        resources.ApplyResources(Me.txtBloccoMassimo, "txtBloccoMassimo")
        Me.txtBloccoMassimo.Name = "txtBloccoMassimo"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtIndirizzoModulo
        '
        resources.ApplyResources(Me.txtIndirizzoModulo, "txtIndirizzoModulo")
        Me.txtIndirizzoModulo.Maximum = New Decimal(New Integer() {247, 0, 0, 0})
        Me.txtIndirizzoModulo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoModulo.Name = "txtIndirizzoModulo"
        Me.txtIndirizzoModulo.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtScanRate
        '
        resources.ApplyResources(Me.txtScanRate, "txtScanRate")
        Me.txtScanRate.MaxValue = "86400000"
        Me.txtScanRate.MinValue = "10"
        Me.txtScanRate.Name = "txtScanRate"
        Me.txtScanRate.Pattern = "^(-?[0-9]+)$"
        Me.txtScanRate.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Intero
        Me.txtScanRate.RegExType = Landador.RegularExpressions.RegExp.Patterns.Intero
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lv)
        Me.TabPage3.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.Name = "TabPage3"
        '
        'lv
        '
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader6, Me.ColumnHeader8, Me.ColumnHeader5, Me.ColumnHeader7, Me.ColumnHeader9, Me.ColumnHeader12, Me.ColumnHeader10, Me.ColumnHeader11})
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
        'ColumnHeader6
        '
        resources.ApplyResources(Me.ColumnHeader6, "ColumnHeader6")
        '
        'ColumnHeader8
        '
        resources.ApplyResources(Me.ColumnHeader8, "ColumnHeader8")
        '
        'ColumnHeader5
        '
        resources.ApplyResources(Me.ColumnHeader5, "ColumnHeader5")
        '
        'ColumnHeader7
        '
        resources.ApplyResources(Me.ColumnHeader7, "ColumnHeader7")
        '
        'ColumnHeader9
        '
        resources.ApplyResources(Me.ColumnHeader9, "ColumnHeader9")
        '
        'ColumnHeader12
        '
        resources.ApplyResources(Me.ColumnHeader12, "ColumnHeader12")
        '
        'ColumnHeader10
        '
        resources.ApplyResources(Me.ColumnHeader10, "ColumnHeader10")
        '
        'ColumnHeader11
        '
        resources.ApplyResources(Me.ColumnHeader11, "ColumnHeader11")
        '
        'CM
        '
        Me.CM.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCMAggiungiVar, Me.mnuCMEliminaVar})
        '
        'mnuCMAggiungiVar
        '
        Me.mnuCMAggiungiVar.Index = 0
        resources.ApplyResources(Me.mnuCMAggiungiVar, "mnuCMAggiungiVar")
        '
        'mnuCMEliminaVar
        '
        Me.mnuCMEliminaVar.Index = 1
        resources.ApplyResources(Me.mnuCMEliminaVar, "mnuCMEliminaVar")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtNetworkAddress)
        Me.Panel1.Controls.Add(Me.btnElimina)
        Me.Panel1.Controls.Add(Me.btnNuova)
        Me.Panel1.Controls.Add(Me.chkIsInputIsaGraf)
        Me.Panel1.Controls.Add(Me.btnAggiungiVar)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.btnAggiornaVar)
        Me.Panel1.Controls.Add(Me.chkMovicon)
        Me.Panel1.Controls.Add(Me.chkIsaGraf)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.txtDescrizione)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.cmbGruppoOPC)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.txtElementiArray)
        Me.Panel1.Controls.Add(Me.chkOPC)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.cmbTipoDato)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.txtIndirizzo)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.Label40)
        Me.Panel1.Controls.Add(Me.txtNome)
        Me.Panel1.Controls.Add(Me.cmbTipoRegistro)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'txtNetworkAddress
        '
        Me.txtNetworkAddress.Hexadecimal = True
        resources.ApplyResources(Me.txtNetworkAddress, "txtNetworkAddress")
        Me.txtNetworkAddress.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.txtNetworkAddress.Name = "txtNetworkAddress"
        '
        'btnElimina
        '
        resources.ApplyResources(Me.btnElimina, "btnElimina")
        Me.btnElimina.Name = "btnElimina"
        '
        'btnNuova
        '
        resources.ApplyResources(Me.btnNuova, "btnNuova")
        Me.btnNuova.Name = "btnNuova"
        '
        'chkIsInputIsaGraf
        '
        resources.ApplyResources(Me.chkIsInputIsaGraf, "chkIsInputIsaGraf")
        Me.chkIsInputIsaGraf.Name = "chkIsInputIsaGraf"
        '
        'btnAggiungiVar
        '
        resources.ApplyResources(Me.btnAggiungiVar, "btnAggiungiVar")
        Me.btnAggiungiVar.Name = "btnAggiungiVar"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        '
        'btnAggiornaVar
        '
        resources.ApplyResources(Me.btnAggiornaVar, "btnAggiornaVar")
        Me.btnAggiornaVar.Name = "btnAggiornaVar"
        '
        'chkMovicon
        '
        resources.ApplyResources(Me.chkMovicon, "chkMovicon")
        Me.chkMovicon.Name = "chkMovicon"
        '
        'chkIsaGraf
        '
        resources.ApplyResources(Me.chkIsaGraf, "chkIsaGraf")
        Me.chkIsaGraf.Name = "chkIsaGraf"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        '
        'txtDescrizione
        '
        resources.ApplyResources(Me.txtDescrizione, "txtDescrizione")
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Pattern = "^?$"
        Me.txtDescrizione.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Testo
        Me.txtDescrizione.ZeroOrOne = True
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
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'txtElementiArray
        '
        resources.ApplyResources(Me.txtElementiArray, "txtElementiArray")
        Me.txtElementiArray.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtElementiArray.Name = "txtElementiArray"
        Me.txtElementiArray.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'chkOPC
        '
        resources.ApplyResources(Me.chkOPC, "chkOPC")
        Me.chkOPC.Name = "chkOPC"
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        '
        'cmbTipoDato
        '
        Me.cmbTipoDato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDato, "cmbTipoDato")
        Me.cmbTipoDato.Name = "cmbTipoDato"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'txtIndirizzo
        '
        resources.ApplyResources(Me.txtIndirizzo, "txtIndirizzo")
        Me.txtIndirizzo.MaxValue = "65535"
        Me.txtIndirizzo.MinValue = "1"
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Pattern = "^(-?[0-9]+)$"
        Me.txtIndirizzo.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Intero
        Me.txtIndirizzo.RegExType = Landador.RegularExpressions.RegExp.Patterns.Intero
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.Name = "Label38"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        '
        'txtNome
        '
        resources.ApplyResources(Me.txtNome, "txtNome")
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Pattern = "^(\w{1,64})$"
        Me.txtNome.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Testo
        '
        'cmbTipoRegistro
        '
        Me.cmbTipoRegistro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoRegistro, "cmbTipoRegistro")
        Me.cmbTipoRegistro.Name = "cmbTipoRegistro"
        '
        'btnApplica
        '
        resources.ApplyResources(Me.btnApplica, "btnApplica")
        Me.btnApplica.Name = "btnApplica"
        '
        'pnlPulsanti
        '
        Me.pnlPulsanti.Controls.Add(Me.lblNomeModulo)
        Me.pnlPulsanti.Controls.Add(Me.btnOK)
        Me.pnlPulsanti.Controls.Add(Me.btnAnnulla)
        Me.pnlPulsanti.Controls.Add(Me.btnApplica)
        resources.ApplyResources(Me.pnlPulsanti, "pnlPulsanti")
        Me.pnlPulsanti.Name = "pnlPulsanti"
        '
        'lblNomeModulo
        '
        resources.ApplyResources(Me.lblNomeModulo, "lblNomeModulo")
        Me.lblNomeModulo.Name = "lblNomeModulo"
        '
        'frmUSERpre
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.TC)
        Me.Controls.Add(Me.pnlPulsanti)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUSERpre"
        Me.ShowInTaskbar = False
        Me.TC.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.txtBloccoMassimo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzoModulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.txtNetworkAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtElementiArray, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPulsanti.ResumeLayout(False)
        Me.pnlPulsanti.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

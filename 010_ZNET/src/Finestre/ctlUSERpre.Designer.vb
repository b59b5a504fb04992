Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ctlUSERpre
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlUSERpre))
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TC = New System.Windows.Forms.TabControl()
        Me.tpParameters = New System.Windows.Forms.TabPage()
        Me.lblFrequenzaOnErrorUdm = New System.Windows.Forms.Label()
        Me.lblFrequenzaOnError = New System.Windows.Forms.Label()
        Me.txtScanRateOnError = New Landador.Controlli.RegExTextBox2()
        Me.lblFrequenzaUdm = New System.Windows.Forms.Label()
        Me.chkInverted = New System.Windows.Forms.CheckBox()
        Me.lblWordInvertite = New System.Windows.Forms.Label()
        Me.txtBloccoMassimo = New System.Windows.Forms.NumericUpDown()
        Me.lblMaxBlock = New System.Windows.Forms.Label()
        Me.txtIndirizzoModulo = New System.Windows.Forms.NumericUpDown()
        Me.lblFrequenza = New System.Windows.Forms.Label()
        Me.txtScanRate = New Landador.Controlli.RegExTextBox2()
        Me.lblModuleAddress = New System.Windows.Forms.Label()
        Me.tpVariables = New System.Windows.Forms.TabPage()
        Me.lv = New Landador.Controlli.ListViewEx()
        Me.chName = New System.Windows.Forms.ColumnHeader()
        Me.chDescription = New System.Windows.Forms.ColumnHeader()
        Me.chRegisterType = New System.Windows.Forms.ColumnHeader()
        Me.chAddress = New System.Windows.Forms.ColumnHeader()
        Me.chDataType = New System.Windows.Forms.ColumnHeader()
        Me.chIOType = New System.Windows.Forms.ColumnHeader()
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.miAggiungiVariabile = New System.Windows.Forms.ToolStripMenuItem()
        Me.miEliminaVariabile = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSep = New System.Windows.Forms.ToolStripSeparator()
        Me.miEsporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.miImporta = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.lblIOType = New System.Windows.Forms.Label()
        Me.cmbTipoIO = New System.Windows.Forms.ComboBox()
        Me.btnAggiungiVars = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnNuova = New System.Windows.Forms.Button()
        Me.btnAggiungiVar = New System.Windows.Forms.Button()
        Me.btnAggiornaVar = New System.Windows.Forms.Button()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescrizione = New Landador.Controlli.RegExTextBox2()
        Me.lblDataType = New System.Windows.Forms.Label()
        Me.cmbTipoDato = New System.Windows.Forms.ComboBox()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.txtIndirizzo = New Landador.Controlli.RegExTextBox2()
        Me.lblRegisterType = New System.Windows.Forms.Label()
        Me.lblVariableName = New System.Windows.Forms.Label()
        Me.txtNome = New Landador.Controlli.RegExTextBox2()
        Me.cmbTipoRegistro = New System.Windows.Forms.ComboBox()
        Me.btnApplica = New System.Windows.Forms.Button()
        Me.pnlPulsanti = New System.Windows.Forms.Panel()
        Me.lblNomeModulo = New System.Windows.Forms.Label()
        Me.ZnetImageList = New Dratefen.Controlli.ZnetImageList()
        Me.TC.SuspendLayout()
        Me.tpParameters.SuspendLayout()
        CType(Me.txtBloccoMassimo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIndirizzoModulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpVariables.SuspendLayout()
        Me.cms.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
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
        Me.TC.Controls.Add(Me.tpParameters)
        Me.TC.Controls.Add(Me.tpVariables)
        resources.ApplyResources(Me.TC, "TC")
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        '
        'tpParameters
        '
        resources.ApplyResources(Me.tpParameters, "tpParameters")
        Me.tpParameters.Controls.Add(Me.lblFrequenzaOnErrorUdm)
        Me.tpParameters.Controls.Add(Me.lblFrequenzaOnError)
        Me.tpParameters.Controls.Add(Me.txtScanRateOnError)
        Me.tpParameters.Controls.Add(Me.lblFrequenzaUdm)
        Me.tpParameters.Controls.Add(Me.chkInverted)
        Me.tpParameters.Controls.Add(Me.lblWordInvertite)
        Me.tpParameters.Controls.Add(Me.txtBloccoMassimo)
        Me.tpParameters.Controls.Add(Me.lblMaxBlock)
        Me.tpParameters.Controls.Add(Me.txtIndirizzoModulo)
        Me.tpParameters.Controls.Add(Me.lblFrequenza)
        Me.tpParameters.Controls.Add(Me.txtScanRate)
        Me.tpParameters.Controls.Add(Me.lblModuleAddress)
        Me.tpParameters.Name = "tpParameters"
        '
        'lblFrequenzaOnErrorUdm
        '
        resources.ApplyResources(Me.lblFrequenzaOnErrorUdm, "lblFrequenzaOnErrorUdm")
        Me.lblFrequenzaOnErrorUdm.Name = "lblFrequenzaOnErrorUdm"
        '
        'lblFrequenzaOnError
        '
        resources.ApplyResources(Me.lblFrequenzaOnError, "lblFrequenzaOnError")
        Me.lblFrequenzaOnError.Name = "lblFrequenzaOnError"
        '
        'txtScanRateOnError
        '
        resources.ApplyResources(Me.txtScanRateOnError, "txtScanRateOnError")
        Me.txtScanRateOnError.MaxValue = "86400000"
        Me.txtScanRateOnError.MinValue = "10"
        Me.txtScanRateOnError.Name = "txtScanRateOnError"
        Me.txtScanRateOnError.Pattern = "^((-?[0-9]+))$"
        Me.txtScanRateOnError.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Interi
        Me.txtScanRateOnError.RegExType = Landador.RegularExpressions.RegExp.Patterns.Interi
        '
        'lblFrequenzaUdm
        '
        resources.ApplyResources(Me.lblFrequenzaUdm, "lblFrequenzaUdm")
        Me.lblFrequenzaUdm.Name = "lblFrequenzaUdm"
        '
        'chkInverted
        '
        resources.ApplyResources(Me.chkInverted, "chkInverted")
        Me.chkInverted.Name = "chkInverted"
        '
        'lblWordInvertite
        '
        resources.ApplyResources(Me.lblWordInvertite, "lblWordInvertite")
        Me.lblWordInvertite.Name = "lblWordInvertite"
        '
        'txtBloccoMassimo
        '
        resources.ApplyResources(Me.txtBloccoMassimo, "txtBloccoMassimo")
        Me.txtBloccoMassimo.Name = "txtBloccoMassimo"
        '
        'lblMaxBlock
        '
        resources.ApplyResources(Me.lblMaxBlock, "lblMaxBlock")
        Me.lblMaxBlock.Name = "lblMaxBlock"
        '
        'txtIndirizzoModulo
        '
        resources.ApplyResources(Me.txtIndirizzoModulo, "txtIndirizzoModulo")
        Me.txtIndirizzoModulo.Maximum = New Decimal(New Integer() {247, 0, 0, 0})
        Me.txtIndirizzoModulo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoModulo.Name = "txtIndirizzoModulo"
        Me.txtIndirizzoModulo.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'lblFrequenza
        '
        resources.ApplyResources(Me.lblFrequenza, "lblFrequenza")
        Me.lblFrequenza.Name = "lblFrequenza"
        '
        'txtScanRate
        '
        resources.ApplyResources(Me.txtScanRate, "txtScanRate")
        Me.txtScanRate.MaxValue = "86400000"
        Me.txtScanRate.MinValue = "10"
        Me.txtScanRate.Name = "txtScanRate"
        Me.txtScanRate.Pattern = "^((-?[0-9]+))$"
        Me.txtScanRate.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Interi
        Me.txtScanRate.RegExType = Landador.RegularExpressions.RegExp.Patterns.Interi
        '
        'lblModuleAddress
        '
        resources.ApplyResources(Me.lblModuleAddress, "lblModuleAddress")
        Me.lblModuleAddress.Name = "lblModuleAddress"
        '
        'tpVariables
        '
        Me.tpVariables.Controls.Add(Me.lv)
        Me.tpVariables.Controls.Add(Me.pnlBottom)
        resources.ApplyResources(Me.tpVariables, "tpVariables")
        Me.tpVariables.Name = "tpVariables"
        '
        'lv
        '
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chName, Me.chDescription, Me.chRegisterType, Me.chAddress, Me.chDataType, Me.chIOType})
        Me.lv.ContextMenuStrip = Me.cms
        resources.ApplyResources(Me.lv, "lv")
        Me.lv.FullRowSelect = True
        Me.lv.HeaderBackColor = System.Drawing.Color.Silver
        Me.lv.HeaderForeColor = System.Drawing.Color.Blue
        Me.lv.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv.HideSelection = False
        Me.lv.Name = "lv"
        Me.lv.OwnerDraw = True
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'chName
        '
        resources.ApplyResources(Me.chName, "chName")
        '
        'chDescription
        '
        resources.ApplyResources(Me.chDescription, "chDescription")
        '
        'chRegisterType
        '
        resources.ApplyResources(Me.chRegisterType, "chRegisterType")
        '
        'chAddress
        '
        resources.ApplyResources(Me.chAddress, "chAddress")
        '
        'chDataType
        '
        resources.ApplyResources(Me.chDataType, "chDataType")
        '
        'chIOType
        '
        resources.ApplyResources(Me.chIOType, "chIOType")
        '
        'cms
        '
        Me.ZnetImageList.SetImageList(Me.cms, CType(resources.GetObject("cms.ImageList"), Boolean))
        Me.cms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miAggiungiVariabile, Me.miEliminaVariabile, Me.miSep, Me.miEsporta, Me.miImporta})
        Me.cms.Name = "cms"
        resources.ApplyResources(Me.cms, "cms")
        '
        'miAggiungiVariabile
        '
        resources.ApplyResources(Me.miAggiungiVariabile, "miAggiungiVariabile")
        Me.ZnetImageList.SetImageKeyTSI(Me.miAggiungiVariabile, resources.GetString("miAggiungiVariabile.ImageKeyTSI"))
        Me.miAggiungiVariabile.Name = "miAggiungiVariabile"
        '
        'miEliminaVariabile
        '
        resources.ApplyResources(Me.miEliminaVariabile, "miEliminaVariabile")
        Me.ZnetImageList.SetImageKeyTSI(Me.miEliminaVariabile, resources.GetString("miEliminaVariabile.ImageKeyTSI"))
        Me.miEliminaVariabile.Name = "miEliminaVariabile"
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
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.lblIOType)
        Me.pnlBottom.Controls.Add(Me.cmbTipoIO)
        Me.pnlBottom.Controls.Add(Me.btnAggiungiVars)
        Me.pnlBottom.Controls.Add(Me.btnElimina)
        Me.pnlBottom.Controls.Add(Me.btnNuova)
        Me.pnlBottom.Controls.Add(Me.btnAggiungiVar)
        Me.pnlBottom.Controls.Add(Me.btnAggiornaVar)
        Me.pnlBottom.Controls.Add(Me.lblDescription)
        Me.pnlBottom.Controls.Add(Me.txtDescrizione)
        Me.pnlBottom.Controls.Add(Me.lblDataType)
        Me.pnlBottom.Controls.Add(Me.cmbTipoDato)
        Me.pnlBottom.Controls.Add(Me.lblAddress)
        Me.pnlBottom.Controls.Add(Me.txtIndirizzo)
        Me.pnlBottom.Controls.Add(Me.lblRegisterType)
        Me.pnlBottom.Controls.Add(Me.lblVariableName)
        Me.pnlBottom.Controls.Add(Me.txtNome)
        Me.pnlBottom.Controls.Add(Me.cmbTipoRegistro)
        resources.ApplyResources(Me.pnlBottom, "pnlBottom")
        Me.pnlBottom.Name = "pnlBottom"
        '
        'lblIOType
        '
        resources.ApplyResources(Me.lblIOType, "lblIOType")
        Me.lblIOType.Name = "lblIOType"
        '
        'cmbTipoIO
        '
        Me.cmbTipoIO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoIO, "cmbTipoIO")
        Me.cmbTipoIO.Name = "cmbTipoIO"
        '
        'btnAggiungiVars
        '
        resources.ApplyResources(Me.btnAggiungiVars, "btnAggiungiVars")
        Me.btnAggiungiVars.Name = "btnAggiungiVars"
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
        'btnAggiungiVar
        '
        resources.ApplyResources(Me.btnAggiungiVar, "btnAggiungiVar")
        Me.btnAggiungiVar.Name = "btnAggiungiVar"
        '
        'btnAggiornaVar
        '
        resources.ApplyResources(Me.btnAggiornaVar, "btnAggiornaVar")
        Me.btnAggiornaVar.Name = "btnAggiornaVar"
        '
        'lblDescription
        '
        resources.ApplyResources(Me.lblDescription, "lblDescription")
        Me.lblDescription.Name = "lblDescription"
        '
        'txtDescrizione
        '
        resources.ApplyResources(Me.txtDescrizione, "txtDescrizione")
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Pattern = "^(.*)$"
        Me.txtDescrizione.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Parametri_utente
        '
        'lblDataType
        '
        resources.ApplyResources(Me.lblDataType, "lblDataType")
        Me.lblDataType.Name = "lblDataType"
        '
        'cmbTipoDato
        '
        Me.cmbTipoDato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTipoDato, "cmbTipoDato")
        Me.cmbTipoDato.Name = "cmbTipoDato"
        '
        'lblAddress
        '
        resources.ApplyResources(Me.lblAddress, "lblAddress")
        Me.lblAddress.Name = "lblAddress"
        '
        'txtIndirizzo
        '
        resources.ApplyResources(Me.txtIndirizzo, "txtIndirizzo")
        Me.txtIndirizzo.MaxValue = "65535"
        Me.txtIndirizzo.MinValue = "1"
        Me.txtIndirizzo.Name = "txtIndirizzo"
        Me.txtIndirizzo.Pattern = "^((-?[0-9]+))$"
        Me.txtIndirizzo.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Interi
        Me.txtIndirizzo.RegExType = Landador.RegularExpressions.RegExp.Patterns.Interi
        '
        'lblRegisterType
        '
        resources.ApplyResources(Me.lblRegisterType, "lblRegisterType")
        Me.lblRegisterType.Name = "lblRegisterType"
        '
        'lblVariableName
        '
        resources.ApplyResources(Me.lblVariableName, "lblVariableName")
        Me.lblVariableName.Name = "lblVariableName"
        '
        'txtNome
        '
        resources.ApplyResources(Me.txtNome, "txtNome")
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Pattern = "^(\w{1,64})$"
        Me.txtNome.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.Nome_Variabile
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
        'ctlUSERpre
        '
        Me.Controls.Add(Me.TC)
        Me.Controls.Add(Me.pnlPulsanti)
        resources.ApplyResources(Me, "$this")
        Me.Name = "ctlUSERpre"
        Me.TC.ResumeLayout(False)
        Me.tpParameters.ResumeLayout(False)
        Me.tpParameters.PerformLayout()
        CType(Me.txtBloccoMassimo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIndirizzoModulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpVariables.ResumeLayout(False)
        Me.cms.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.pnlPulsanti.ResumeLayout(False)
        Me.pnlPulsanti.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents tpParameters As System.Windows.Forms.TabPage
    Protected WithEvents btnApplica As System.Windows.Forms.Button
    Friend WithEvents TC As System.Windows.Forms.TabControl
    Friend WithEvents pnlPulsanti As System.Windows.Forms.Panel
    Friend WithEvents tpVariables As System.Windows.Forms.TabPage
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents lblDataType As System.Windows.Forms.Label
    Friend WithEvents cmbTipoDato As System.Windows.Forms.ComboBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtIndirizzo As Landador.Controlli.RegExTextBox2
    Friend WithEvents lblRegisterType As System.Windows.Forms.Label
    Friend WithEvents lblVariableName As System.Windows.Forms.Label
    Friend WithEvents txtNome As Landador.Controlli.RegExTextBox2
    Friend WithEvents cmbTipoRegistro As System.Windows.Forms.ComboBox
    Friend WithEvents lv As Landador.Controlli.ListViewEx
    Friend WithEvents chName As System.Windows.Forms.ColumnHeader
    Friend WithEvents chRegisterType As System.Windows.Forms.ColumnHeader
    Friend WithEvents chAddress As System.Windows.Forms.ColumnHeader
    Friend WithEvents chDataType As System.Windows.Forms.ColumnHeader
    Friend WithEvents chDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescrizione As Landador.Controlli.RegExTextBox2
    Protected WithEvents btnAggiornaVar As System.Windows.Forms.Button
    Protected WithEvents lblFrequenza As System.Windows.Forms.Label
    Protected WithEvents txtScanRate As Landador.Controlli.RegExTextBox2
    Protected WithEvents lblModuleAddress As System.Windows.Forms.Label
    Protected WithEvents lblMaxBlock As System.Windows.Forms.Label
    Protected WithEvents txtIndirizzoModulo As System.Windows.Forms.NumericUpDown
    Protected WithEvents txtBloccoMassimo As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblNomeModulo As System.Windows.Forms.Label
    Protected WithEvents btnAggiungiVar As System.Windows.Forms.Button
    Friend WithEvents chIOType As System.Windows.Forms.ColumnHeader
    Protected WithEvents btnElimina As System.Windows.Forms.Button
    Protected WithEvents btnNuova As System.Windows.Forms.Button
    Protected WithEvents lblWordInvertite As System.Windows.Forms.Label
    Friend WithEvents chkInverted As System.Windows.Forms.CheckBox
    Protected WithEvents btnAggiungiVars As System.Windows.Forms.Button
    Friend WithEvents cms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents miEliminaVariabile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZnetImageList As Dratefen.Controlli.ZnetImageList
    Friend WithEvents miAggiungiVariabile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miEsporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miImporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miSep As System.Windows.Forms.ToolStripSeparator
    Private WithEvents lblFrequenzaOnErrorUdm As System.Windows.Forms.Label
    Private WithEvents lblFrequenzaOnError As System.Windows.Forms.Label
    Protected WithEvents txtScanRateOnError As Landador.Controlli.RegExTextBox2
    Private WithEvents lblFrequenzaUdm As System.Windows.Forms.Label
    Friend WithEvents lblIOType As System.Windows.Forms.Label
    Friend WithEvents cmbTipoIO As System.Windows.Forms.ComboBox
End Class
End Namespace

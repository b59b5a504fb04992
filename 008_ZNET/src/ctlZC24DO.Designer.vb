Imports ZNET.Controlli
Imports System.Windows.Forms
Imports ZNET.TestiNs
Imports ZNET.Moduli
Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZC24DO
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents grpParità As System.Windows.Forms.GroupBox
    Friend WithEvents rbDispari As System.Windows.Forms.RadioButton
    Friend WithEvents rbPari As System.Windows.Forms.RadioButton
    Friend WithEvents rbNessuna As System.Windows.Forms.RadioButton
    Protected WithEvents txtIndirizzoLetto As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents gbComunicazione As System.Windows.Forms.GroupBox
    Friend WithEvents gbImpostazioni As System.Windows.Forms.GroupBox
    Friend WithEvents txtRitardoComunicazione As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label223 As System.Windows.Forms.Label
    Friend WithEvents chkJack As System.Windows.Forms.CheckBox
    Friend WithEvents gbSafetyValues As System.Windows.Forms.GroupBox
    Friend WithEvents chkSafety0 As CheckBoxONOFF
    Friend WithEvents lblUscita0 As System.Windows.Forms.Label
    Friend WithEvents lblUscita23 As System.Windows.Forms.Label
    Friend WithEvents chkSafety23 As CheckBoxONOFF
    Friend WithEvents lblUscita22 As System.Windows.Forms.Label
    Friend WithEvents chkSafety22 As CheckBoxONOFF
    Friend WithEvents lblUscita21 As System.Windows.Forms.Label
    Friend WithEvents chkSafety21 As CheckBoxONOFF
    Friend WithEvents lblUscita20 As System.Windows.Forms.Label
    Friend WithEvents chkSafety20 As CheckBoxONOFF
    Friend WithEvents lblUscita19 As System.Windows.Forms.Label
    Friend WithEvents chkSafety19 As CheckBoxONOFF
    Friend WithEvents lblUscita18 As System.Windows.Forms.Label
    Friend WithEvents chkSafety18 As CheckBoxONOFF
    Friend WithEvents lblUscita17 As System.Windows.Forms.Label
    Friend WithEvents chkSafety17 As CheckBoxONOFF
    Friend WithEvents lblUscita16 As System.Windows.Forms.Label
    Friend WithEvents chkSafety16 As CheckBoxONOFF
    Friend WithEvents lblUscita15 As System.Windows.Forms.Label
    Friend WithEvents chkSafety15 As CheckBoxONOFF
    Friend WithEvents lblUscita14 As System.Windows.Forms.Label
    Friend WithEvents chkSafety14 As CheckBoxONOFF
    Friend WithEvents lblUscita13 As System.Windows.Forms.Label
    Friend WithEvents chkSafety13 As CheckBoxONOFF
    Friend WithEvents lblUscita12 As System.Windows.Forms.Label
    Friend WithEvents chkSafety12 As CheckBoxONOFF
    Friend WithEvents lblUscita11 As System.Windows.Forms.Label
    Friend WithEvents chkSafety11 As CheckBoxONOFF
    Friend WithEvents lblUscita10 As System.Windows.Forms.Label
    Friend WithEvents chkSafety10 As CheckBoxONOFF
    Friend WithEvents lblUscita9 As System.Windows.Forms.Label
    Friend WithEvents chkSafety9 As CheckBoxONOFF
    Friend WithEvents lblUscita8 As System.Windows.Forms.Label
    Friend WithEvents chkSafety8 As CheckBoxONOFF
    Friend WithEvents lblUscita7 As System.Windows.Forms.Label
    Friend WithEvents chkSafety7 As CheckBoxONOFF
    Friend WithEvents lblUscita6 As System.Windows.Forms.Label
    Friend WithEvents chkSafety6 As CheckBoxONOFF
    Friend WithEvents lblUscita5 As System.Windows.Forms.Label
    Friend WithEvents chkSafety5 As CheckBoxONOFF
    Friend WithEvents lblUscita4 As System.Windows.Forms.Label
    Friend WithEvents chkSafety4 As CheckBoxONOFF
    Friend WithEvents lblUscita3 As System.Windows.Forms.Label
    Friend WithEvents chkSafety3 As CheckBoxONOFF
    Friend WithEvents lblUscita2 As System.Windows.Forms.Label
    Friend WithEvents chkSafety2 As CheckBoxONOFF
    Friend WithEvents lblUscita1 As System.Windows.Forms.Label
    Friend WithEvents chkSafety1 As CheckBoxONOFF
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSafetyTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbSafetySettings As System.Windows.Forms.GroupBox
    Friend WithEvents chkLoadSafety As System.Windows.Forms.CheckBox
    Friend WithEvents chkModbusFailModeON As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Protected WithEvents btnReset As System.Windows.Forms.Button

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZC24DO))
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnLeggiConfig = New System.Windows.Forms.Button
        Me.btnInviaConfig = New System.Windows.Forms.Button
        Me.grpParità = New System.Windows.Forms.GroupBox
        Me.rbDispari = New System.Windows.Forms.RadioButton
        Me.rbPari = New System.Windows.Forms.RadioButton
        Me.rbNessuna = New System.Windows.Forms.RadioButton
        Me.txtIndirizzoLetto = New System.Windows.Forms.NumericUpDown
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.gbComunicazione = New System.Windows.Forms.GroupBox
        Me.txtRitardoComunicazione = New System.Windows.Forms.NumericUpDown
        Me.Label223 = New System.Windows.Forms.Label
        Me.gbImpostazioni = New System.Windows.Forms.GroupBox
        Me.gbSafetySettings = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkLoadSafety = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtSafetyTimeout = New System.Windows.Forms.NumericUpDown
        Me.chkModbusFailModeON = New System.Windows.Forms.CheckBox
        Me.gbSafetyValues = New System.Windows.Forms.GroupBox
        Me.lblUscita23 = New System.Windows.Forms.Label
        Me.chkSafety23 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita22 = New System.Windows.Forms.Label
        Me.chkSafety22 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita21 = New System.Windows.Forms.Label
        Me.chkSafety21 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita20 = New System.Windows.Forms.Label
        Me.chkSafety20 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita19 = New System.Windows.Forms.Label
        Me.chkSafety19 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita18 = New System.Windows.Forms.Label
        Me.chkSafety18 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita17 = New System.Windows.Forms.Label
        Me.chkSafety17 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita16 = New System.Windows.Forms.Label
        Me.chkSafety16 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita15 = New System.Windows.Forms.Label
        Me.chkSafety15 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita14 = New System.Windows.Forms.Label
        Me.chkSafety14 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita13 = New System.Windows.Forms.Label
        Me.chkSafety13 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita12 = New System.Windows.Forms.Label
        Me.chkSafety12 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita11 = New System.Windows.Forms.Label
        Me.chkSafety11 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita10 = New System.Windows.Forms.Label
        Me.chkSafety10 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita9 = New System.Windows.Forms.Label
        Me.chkSafety9 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita8 = New System.Windows.Forms.Label
        Me.chkSafety8 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita7 = New System.Windows.Forms.Label
        Me.chkSafety7 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita6 = New System.Windows.Forms.Label
        Me.chkSafety6 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita5 = New System.Windows.Forms.Label
        Me.chkSafety5 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita4 = New System.Windows.Forms.Label
        Me.chkSafety4 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita3 = New System.Windows.Forms.Label
        Me.chkSafety3 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita2 = New System.Windows.Forms.Label
        Me.chkSafety2 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita1 = New System.Windows.Forms.Label
        Me.chkSafety1 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.lblUscita0 = New System.Windows.Forms.Label
        Me.chkSafety0 = New Global.ZNET.Controlli.CheckBoxONOFF
        Me.chkJack = New System.Windows.Forms.CheckBox
        Me.grpParità.SuspendLayout()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbComunicazione.SuspendLayout()
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbImpostazioni.SuspendLayout()
        Me.gbSafetySettings.SuspendLayout()
        CType(Me.txtSafetyTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSafetyValues.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnReset
        '
        Me.btnReset.AccessibleDescription = Nothing
        Me.btnReset.AccessibleName = Nothing
        resources.ApplyResources(Me.btnReset, "btnReset")
        Me.btnReset.BackgroundImage = Nothing
        Me.btnReset.Name = "btnReset"
        '
        'btnLeggiConfig
        '
        Me.btnLeggiConfig.AccessibleDescription = Nothing
        Me.btnLeggiConfig.AccessibleName = Nothing
        resources.ApplyResources(Me.btnLeggiConfig, "btnLeggiConfig")
        Me.btnLeggiConfig.BackgroundImage = Nothing
        Me.btnLeggiConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnLeggiConfig.Name = "btnLeggiConfig"
        '
        'btnInviaConfig
        '
        Me.btnInviaConfig.AccessibleDescription = Nothing
        Me.btnInviaConfig.AccessibleName = Nothing
        resources.ApplyResources(Me.btnInviaConfig, "btnInviaConfig")
        Me.btnInviaConfig.BackgroundImage = Nothing
        Me.btnInviaConfig.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnInviaConfig.Name = "btnInviaConfig"
        '
        'grpParità
        '
        Me.grpParità.AccessibleDescription = Nothing
        Me.grpParità.AccessibleName = Nothing
        resources.ApplyResources(Me.grpParità, "grpParità")
        Me.grpParità.BackgroundImage = Nothing
        Me.grpParità.Controls.Add(Me.rbDispari)
        Me.grpParità.Controls.Add(Me.rbPari)
        Me.grpParità.Controls.Add(Me.rbNessuna)
        Me.grpParità.Name = "grpParità"
        Me.grpParità.TabStop = False
        '
        'rbDispari
        '
        Me.rbDispari.AccessibleDescription = Nothing
        Me.rbDispari.AccessibleName = Nothing
        resources.ApplyResources(Me.rbDispari, "rbDispari")
        Me.rbDispari.BackgroundImage = Nothing
        Me.rbDispari.Name = "rbDispari"
        '
        'rbPari
        '
        Me.rbPari.AccessibleDescription = Nothing
        Me.rbPari.AccessibleName = Nothing
        resources.ApplyResources(Me.rbPari, "rbPari")
        Me.rbPari.BackgroundImage = Nothing
        Me.rbPari.Name = "rbPari"
        '
        'rbNessuna
        '
        Me.rbNessuna.AccessibleDescription = Nothing
        Me.rbNessuna.AccessibleName = Nothing
        resources.ApplyResources(Me.rbNessuna, "rbNessuna")
        Me.rbNessuna.BackgroundImage = Nothing
        Me.rbNessuna.Name = "rbNessuna"
        '
        'txtIndirizzoLetto
        '
        Me.txtIndirizzoLetto.AccessibleDescription = Nothing
        Me.txtIndirizzoLetto.AccessibleName = Nothing
        resources.ApplyResources(Me.txtIndirizzoLetto, "txtIndirizzoLetto")
        Me.txtIndirizzoLetto.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtIndirizzoLetto.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtIndirizzoLetto.Name = "txtIndirizzoLetto"
        Me.txtIndirizzoLetto.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AccessibleDescription = Nothing
        Me.Label13.AccessibleName = Nothing
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.AccessibleDescription = Nothing
        Me.cmbBaudRate.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbBaudRate, "cmbBaudRate")
        Me.cmbBaudRate.BackgroundImage = Nothing
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate.Name = "cmbBaudRate"
        '
        'Label12
        '
        Me.Label12.AccessibleDescription = Nothing
        Me.Label12.AccessibleName = Nothing
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'gbComunicazione
        '
        Me.gbComunicazione.AccessibleDescription = Nothing
        Me.gbComunicazione.AccessibleName = Nothing
        resources.ApplyResources(Me.gbComunicazione, "gbComunicazione")
        Me.gbComunicazione.BackgroundImage = Nothing
        Me.gbComunicazione.Controls.Add(Me.txtRitardoComunicazione)
        Me.gbComunicazione.Controls.Add(Me.Label223)
        Me.gbComunicazione.Controls.Add(Me.Label13)
        Me.gbComunicazione.Controls.Add(Me.grpParità)
        Me.gbComunicazione.Controls.Add(Me.Label12)
        Me.gbComunicazione.Controls.Add(Me.cmbBaudRate)
        Me.gbComunicazione.Controls.Add(Me.txtIndirizzoLetto)
        Me.gbComunicazione.Name = "gbComunicazione"
        Me.gbComunicazione.TabStop = False
        '
        'txtRitardoComunicazione
        '
        Me.txtRitardoComunicazione.AccessibleDescription = Nothing
        Me.txtRitardoComunicazione.AccessibleName = Nothing
        resources.ApplyResources(Me.txtRitardoComunicazione, "txtRitardoComunicazione")
        Me.txtRitardoComunicazione.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.txtRitardoComunicazione.Name = "txtRitardoComunicazione"
        '
        'Label223
        '
        Me.Label223.AccessibleDescription = Nothing
        Me.Label223.AccessibleName = Nothing
        resources.ApplyResources(Me.Label223, "Label223")
        Me.Label223.Name = "Label223"
        '
        'gbImpostazioni
        '
        Me.gbImpostazioni.AccessibleDescription = Nothing
        Me.gbImpostazioni.AccessibleName = Nothing
        resources.ApplyResources(Me.gbImpostazioni, "gbImpostazioni")
        Me.gbImpostazioni.BackgroundImage = Nothing
        Me.gbImpostazioni.Controls.Add(Me.gbSafetySettings)
        Me.gbImpostazioni.Controls.Add(Me.gbSafetyValues)
        Me.gbImpostazioni.Controls.Add(Me.gbComunicazione)
        Me.gbImpostazioni.Name = "gbImpostazioni"
        Me.gbImpostazioni.TabStop = False
        '
        'gbSafetySettings
        '
        Me.gbSafetySettings.AccessibleDescription = Nothing
        Me.gbSafetySettings.AccessibleName = Nothing
        resources.ApplyResources(Me.gbSafetySettings, "gbSafetySettings")
        Me.gbSafetySettings.BackgroundImage = Nothing
        Me.gbSafetySettings.Controls.Add(Me.Label1)
        Me.gbSafetySettings.Controls.Add(Me.chkLoadSafety)
        Me.gbSafetySettings.Controls.Add(Me.Label11)
        Me.gbSafetySettings.Controls.Add(Me.txtSafetyTimeout)
        Me.gbSafetySettings.Controls.Add(Me.chkModbusFailModeON)
        Me.gbSafetySettings.Name = "gbSafetySettings"
        Me.gbSafetySettings.TabStop = False
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'chkLoadSafety
        '
        Me.chkLoadSafety.AccessibleDescription = Nothing
        Me.chkLoadSafety.AccessibleName = Nothing
        resources.ApplyResources(Me.chkLoadSafety, "chkLoadSafety")
        Me.chkLoadSafety.BackgroundImage = Nothing
        Me.chkLoadSafety.Name = "chkLoadSafety"
        Me.chkLoadSafety.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AccessibleDescription = Nothing
        Me.Label11.AccessibleName = Nothing
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'txtSafetyTimeout
        '
        Me.txtSafetyTimeout.AccessibleDescription = Nothing
        Me.txtSafetyTimeout.AccessibleName = Nothing
        resources.ApplyResources(Me.txtSafetyTimeout, "txtSafetyTimeout")
        Me.txtSafetyTimeout.DecimalPlaces = 1
        Me.txtSafetyTimeout.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtSafetyTimeout.Maximum = New Decimal(New Integer() {255, 0, 0, 65536})
        Me.txtSafetyTimeout.Name = "txtSafetyTimeout"
        '
        'chkModbusFailModeON
        '
        Me.chkModbusFailModeON.AccessibleDescription = Nothing
        Me.chkModbusFailModeON.AccessibleName = Nothing
        resources.ApplyResources(Me.chkModbusFailModeON, "chkModbusFailModeON")
        Me.chkModbusFailModeON.BackgroundImage = Nothing
        Me.chkModbusFailModeON.Name = "chkModbusFailModeON"
        Me.chkModbusFailModeON.UseVisualStyleBackColor = True
        '
        'gbSafetyValues
        '
        Me.gbSafetyValues.AccessibleDescription = Nothing
        Me.gbSafetyValues.AccessibleName = Nothing
        resources.ApplyResources(Me.gbSafetyValues, "gbSafetyValues")
        Me.gbSafetyValues.BackgroundImage = Nothing
        Me.gbSafetyValues.Controls.Add(Me.lblUscita23)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety23)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita22)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety22)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita21)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety21)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita20)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety20)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita19)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety19)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita18)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety18)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita17)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety17)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita16)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety16)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita15)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety15)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita14)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety14)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita13)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety13)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita12)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety12)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita11)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety11)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita10)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety10)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita9)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety9)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita8)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety8)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita7)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety7)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita6)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety6)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita5)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety5)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita4)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety4)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita3)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety3)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita2)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety2)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita1)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety1)
        Me.gbSafetyValues.Controls.Add(Me.lblUscita0)
        Me.gbSafetyValues.Controls.Add(Me.chkSafety0)
        Me.gbSafetyValues.Name = "gbSafetyValues"
        Me.gbSafetyValues.TabStop = False
        '
        'lblUscita23
        '
        Me.lblUscita23.AccessibleDescription = Nothing
        Me.lblUscita23.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita23, "lblUscita23")
        Me.lblUscita23.Name = "lblUscita23"
        '
        'chkSafety23
        '
        Me.chkSafety23.AccessibleDescription = Nothing
        Me.chkSafety23.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety23, "chkSafety23")
        Me.chkSafety23.BackColor = System.Drawing.Color.Silver
        Me.chkSafety23.BackgroundImage = Nothing
        Me.chkSafety23.Name = "chkSafety23"
        Me.chkSafety23.UseVisualStyleBackColor = False
        '
        'lblUscita22
        '
        Me.lblUscita22.AccessibleDescription = Nothing
        Me.lblUscita22.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita22, "lblUscita22")
        Me.lblUscita22.Name = "lblUscita22"
        '
        'chkSafety22
        '
        Me.chkSafety22.AccessibleDescription = Nothing
        Me.chkSafety22.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety22, "chkSafety22")
        Me.chkSafety22.BackColor = System.Drawing.Color.Silver
        Me.chkSafety22.BackgroundImage = Nothing
        Me.chkSafety22.Name = "chkSafety22"
        Me.chkSafety22.UseVisualStyleBackColor = False
        '
        'lblUscita21
        '
        Me.lblUscita21.AccessibleDescription = Nothing
        Me.lblUscita21.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita21, "lblUscita21")
        Me.lblUscita21.Name = "lblUscita21"
        '
        'chkSafety21
        '
        Me.chkSafety21.AccessibleDescription = Nothing
        Me.chkSafety21.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety21, "chkSafety21")
        Me.chkSafety21.BackColor = System.Drawing.Color.Silver
        Me.chkSafety21.BackgroundImage = Nothing
        Me.chkSafety21.Name = "chkSafety21"
        Me.chkSafety21.UseVisualStyleBackColor = False
        '
        'lblUscita20
        '
        Me.lblUscita20.AccessibleDescription = Nothing
        Me.lblUscita20.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita20, "lblUscita20")
        Me.lblUscita20.Name = "lblUscita20"
        '
        'chkSafety20
        '
        Me.chkSafety20.AccessibleDescription = Nothing
        Me.chkSafety20.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety20, "chkSafety20")
        Me.chkSafety20.BackColor = System.Drawing.Color.Silver
        Me.chkSafety20.BackgroundImage = Nothing
        Me.chkSafety20.Name = "chkSafety20"
        Me.chkSafety20.UseVisualStyleBackColor = False
        '
        'lblUscita19
        '
        Me.lblUscita19.AccessibleDescription = Nothing
        Me.lblUscita19.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita19, "lblUscita19")
        Me.lblUscita19.Name = "lblUscita19"
        '
        'chkSafety19
        '
        Me.chkSafety19.AccessibleDescription = Nothing
        Me.chkSafety19.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety19, "chkSafety19")
        Me.chkSafety19.BackColor = System.Drawing.Color.Silver
        Me.chkSafety19.BackgroundImage = Nothing
        Me.chkSafety19.Name = "chkSafety19"
        Me.chkSafety19.UseVisualStyleBackColor = False
        '
        'lblUscita18
        '
        Me.lblUscita18.AccessibleDescription = Nothing
        Me.lblUscita18.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita18, "lblUscita18")
        Me.lblUscita18.Name = "lblUscita18"
        '
        'chkSafety18
        '
        Me.chkSafety18.AccessibleDescription = Nothing
        Me.chkSafety18.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety18, "chkSafety18")
        Me.chkSafety18.BackColor = System.Drawing.Color.Silver
        Me.chkSafety18.BackgroundImage = Nothing
        Me.chkSafety18.Name = "chkSafety18"
        Me.chkSafety18.UseVisualStyleBackColor = False
        '
        'lblUscita17
        '
        Me.lblUscita17.AccessibleDescription = Nothing
        Me.lblUscita17.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita17, "lblUscita17")
        Me.lblUscita17.Name = "lblUscita17"
        '
        'chkSafety17
        '
        Me.chkSafety17.AccessibleDescription = Nothing
        Me.chkSafety17.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety17, "chkSafety17")
        Me.chkSafety17.BackColor = System.Drawing.Color.Silver
        Me.chkSafety17.BackgroundImage = Nothing
        Me.chkSafety17.Name = "chkSafety17"
        Me.chkSafety17.UseVisualStyleBackColor = False
        '
        'lblUscita16
        '
        Me.lblUscita16.AccessibleDescription = Nothing
        Me.lblUscita16.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita16, "lblUscita16")
        Me.lblUscita16.Name = "lblUscita16"
        '
        'chkSafety16
        '
        Me.chkSafety16.AccessibleDescription = Nothing
        Me.chkSafety16.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety16, "chkSafety16")
        Me.chkSafety16.BackColor = System.Drawing.Color.Silver
        Me.chkSafety16.BackgroundImage = Nothing
        Me.chkSafety16.Name = "chkSafety16"
        Me.chkSafety16.UseVisualStyleBackColor = False
        '
        'lblUscita15
        '
        Me.lblUscita15.AccessibleDescription = Nothing
        Me.lblUscita15.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita15, "lblUscita15")
        Me.lblUscita15.Name = "lblUscita15"
        '
        'chkSafety15
        '
        Me.chkSafety15.AccessibleDescription = Nothing
        Me.chkSafety15.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety15, "chkSafety15")
        Me.chkSafety15.BackColor = System.Drawing.Color.Silver
        Me.chkSafety15.BackgroundImage = Nothing
        Me.chkSafety15.Name = "chkSafety15"
        Me.chkSafety15.UseVisualStyleBackColor = False
        '
        'lblUscita14
        '
        Me.lblUscita14.AccessibleDescription = Nothing
        Me.lblUscita14.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita14, "lblUscita14")
        Me.lblUscita14.Name = "lblUscita14"
        '
        'chkSafety14
        '
        Me.chkSafety14.AccessibleDescription = Nothing
        Me.chkSafety14.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety14, "chkSafety14")
        Me.chkSafety14.BackColor = System.Drawing.Color.Silver
        Me.chkSafety14.BackgroundImage = Nothing
        Me.chkSafety14.Name = "chkSafety14"
        Me.chkSafety14.UseVisualStyleBackColor = False
        '
        'lblUscita13
        '
        Me.lblUscita13.AccessibleDescription = Nothing
        Me.lblUscita13.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita13, "lblUscita13")
        Me.lblUscita13.Name = "lblUscita13"
        '
        'chkSafety13
        '
        Me.chkSafety13.AccessibleDescription = Nothing
        Me.chkSafety13.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety13, "chkSafety13")
        Me.chkSafety13.BackColor = System.Drawing.Color.Silver
        Me.chkSafety13.BackgroundImage = Nothing
        Me.chkSafety13.Name = "chkSafety13"
        Me.chkSafety13.UseVisualStyleBackColor = False
        '
        'lblUscita12
        '
        Me.lblUscita12.AccessibleDescription = Nothing
        Me.lblUscita12.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita12, "lblUscita12")
        Me.lblUscita12.Name = "lblUscita12"
        '
        'chkSafety12
        '
        Me.chkSafety12.AccessibleDescription = Nothing
        Me.chkSafety12.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety12, "chkSafety12")
        Me.chkSafety12.BackColor = System.Drawing.Color.Silver
        Me.chkSafety12.BackgroundImage = Nothing
        Me.chkSafety12.Name = "chkSafety12"
        Me.chkSafety12.UseVisualStyleBackColor = False
        '
        'lblUscita11
        '
        Me.lblUscita11.AccessibleDescription = Nothing
        Me.lblUscita11.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita11, "lblUscita11")
        Me.lblUscita11.Name = "lblUscita11"
        '
        'chkSafety11
        '
        Me.chkSafety11.AccessibleDescription = Nothing
        Me.chkSafety11.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety11, "chkSafety11")
        Me.chkSafety11.BackColor = System.Drawing.Color.Silver
        Me.chkSafety11.BackgroundImage = Nothing
        Me.chkSafety11.Name = "chkSafety11"
        Me.chkSafety11.UseVisualStyleBackColor = False
        '
        'lblUscita10
        '
        Me.lblUscita10.AccessibleDescription = Nothing
        Me.lblUscita10.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita10, "lblUscita10")
        Me.lblUscita10.Name = "lblUscita10"
        '
        'chkSafety10
        '
        Me.chkSafety10.AccessibleDescription = Nothing
        Me.chkSafety10.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety10, "chkSafety10")
        Me.chkSafety10.BackColor = System.Drawing.Color.Silver
        Me.chkSafety10.BackgroundImage = Nothing
        Me.chkSafety10.Name = "chkSafety10"
        Me.chkSafety10.UseVisualStyleBackColor = False
        '
        'lblUscita9
        '
        Me.lblUscita9.AccessibleDescription = Nothing
        Me.lblUscita9.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita9, "lblUscita9")
        Me.lblUscita9.Name = "lblUscita9"
        '
        'chkSafety9
        '
        Me.chkSafety9.AccessibleDescription = Nothing
        Me.chkSafety9.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety9, "chkSafety9")
        Me.chkSafety9.BackColor = System.Drawing.Color.Silver
        Me.chkSafety9.BackgroundImage = Nothing
        Me.chkSafety9.Name = "chkSafety9"
        Me.chkSafety9.UseVisualStyleBackColor = False
        '
        'lblUscita8
        '
        Me.lblUscita8.AccessibleDescription = Nothing
        Me.lblUscita8.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita8, "lblUscita8")
        Me.lblUscita8.Name = "lblUscita8"
        '
        'chkSafety8
        '
        Me.chkSafety8.AccessibleDescription = Nothing
        Me.chkSafety8.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety8, "chkSafety8")
        Me.chkSafety8.BackColor = System.Drawing.Color.Silver
        Me.chkSafety8.BackgroundImage = Nothing
        Me.chkSafety8.Name = "chkSafety8"
        Me.chkSafety8.UseVisualStyleBackColor = False
        '
        'lblUscita7
        '
        Me.lblUscita7.AccessibleDescription = Nothing
        Me.lblUscita7.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita7, "lblUscita7")
        Me.lblUscita7.Name = "lblUscita7"
        '
        'chkSafety7
        '
        Me.chkSafety7.AccessibleDescription = Nothing
        Me.chkSafety7.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety7, "chkSafety7")
        Me.chkSafety7.BackColor = System.Drawing.Color.Silver
        Me.chkSafety7.BackgroundImage = Nothing
        Me.chkSafety7.Name = "chkSafety7"
        Me.chkSafety7.UseVisualStyleBackColor = False
        '
        'lblUscita6
        '
        Me.lblUscita6.AccessibleDescription = Nothing
        Me.lblUscita6.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita6, "lblUscita6")
        Me.lblUscita6.Name = "lblUscita6"
        '
        'chkSafety6
        '
        Me.chkSafety6.AccessibleDescription = Nothing
        Me.chkSafety6.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety6, "chkSafety6")
        Me.chkSafety6.BackColor = System.Drawing.Color.Silver
        Me.chkSafety6.BackgroundImage = Nothing
        Me.chkSafety6.Name = "chkSafety6"
        Me.chkSafety6.UseVisualStyleBackColor = False
        '
        'lblUscita5
        '
        Me.lblUscita5.AccessibleDescription = Nothing
        Me.lblUscita5.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita5, "lblUscita5")
        Me.lblUscita5.Name = "lblUscita5"
        '
        'chkSafety5
        '
        Me.chkSafety5.AccessibleDescription = Nothing
        Me.chkSafety5.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety5, "chkSafety5")
        Me.chkSafety5.BackColor = System.Drawing.Color.Silver
        Me.chkSafety5.BackgroundImage = Nothing
        Me.chkSafety5.Name = "chkSafety5"
        Me.chkSafety5.UseVisualStyleBackColor = False
        '
        'lblUscita4
        '
        Me.lblUscita4.AccessibleDescription = Nothing
        Me.lblUscita4.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita4, "lblUscita4")
        Me.lblUscita4.Name = "lblUscita4"
        '
        'chkSafety4
        '
        Me.chkSafety4.AccessibleDescription = Nothing
        Me.chkSafety4.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety4, "chkSafety4")
        Me.chkSafety4.BackColor = System.Drawing.Color.Silver
        Me.chkSafety4.BackgroundImage = Nothing
        Me.chkSafety4.Name = "chkSafety4"
        Me.chkSafety4.UseVisualStyleBackColor = False
        '
        'lblUscita3
        '
        Me.lblUscita3.AccessibleDescription = Nothing
        Me.lblUscita3.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita3, "lblUscita3")
        Me.lblUscita3.Name = "lblUscita3"
        '
        'chkSafety3
        '
        Me.chkSafety3.AccessibleDescription = Nothing
        Me.chkSafety3.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety3, "chkSafety3")
        Me.chkSafety3.BackColor = System.Drawing.Color.Silver
        Me.chkSafety3.BackgroundImage = Nothing
        Me.chkSafety3.Name = "chkSafety3"
        Me.chkSafety3.UseVisualStyleBackColor = False
        '
        'lblUscita2
        '
        Me.lblUscita2.AccessibleDescription = Nothing
        Me.lblUscita2.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita2, "lblUscita2")
        Me.lblUscita2.Name = "lblUscita2"
        '
        'chkSafety2
        '
        Me.chkSafety2.AccessibleDescription = Nothing
        Me.chkSafety2.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety2, "chkSafety2")
        Me.chkSafety2.BackColor = System.Drawing.Color.Silver
        Me.chkSafety2.BackgroundImage = Nothing
        Me.chkSafety2.Name = "chkSafety2"
        Me.chkSafety2.UseVisualStyleBackColor = False
        '
        'lblUscita1
        '
        Me.lblUscita1.AccessibleDescription = Nothing
        Me.lblUscita1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita1, "lblUscita1")
        Me.lblUscita1.Name = "lblUscita1"
        '
        'chkSafety1
        '
        Me.chkSafety1.AccessibleDescription = Nothing
        Me.chkSafety1.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety1, "chkSafety1")
        Me.chkSafety1.BackColor = System.Drawing.Color.Silver
        Me.chkSafety1.BackgroundImage = Nothing
        Me.chkSafety1.Name = "chkSafety1"
        Me.chkSafety1.UseVisualStyleBackColor = False
        '
        'lblUscita0
        '
        Me.lblUscita0.AccessibleDescription = Nothing
        Me.lblUscita0.AccessibleName = Nothing
        resources.ApplyResources(Me.lblUscita0, "lblUscita0")
        Me.lblUscita0.Name = "lblUscita0"
        '
        'chkSafety0
        '
        Me.chkSafety0.AccessibleDescription = Nothing
        Me.chkSafety0.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSafety0, "chkSafety0")
        Me.chkSafety0.BackColor = System.Drawing.Color.Silver
        Me.chkSafety0.BackgroundImage = Nothing
        Me.chkSafety0.Name = "chkSafety0"
        Me.chkSafety0.UseVisualStyleBackColor = False
        '
        'chkJack
        '
        Me.chkJack.AccessibleDescription = Nothing
        Me.chkJack.AccessibleName = Nothing
        resources.ApplyResources(Me.chkJack, "chkJack")
        Me.chkJack.BackgroundImage = Nothing
        Me.chkJack.Font = Nothing
        Me.chkJack.Name = "chkJack"
        Me.chkJack.UseVisualStyleBackColor = True
        '
        'ctlZC24DO
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.chkJack)
        Me.Controls.Add(Me.gbImpostazioni)
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Name = "ctlZC24DO"
        Me.grpParità.ResumeLayout(False)
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbComunicazione.ResumeLayout(False)
        CType(Me.txtRitardoComunicazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImpostazioni.ResumeLayout(False)
        Me.gbSafetySettings.ResumeLayout(False)
        Me.gbSafetySettings.PerformLayout()
        CType(Me.txtSafetyTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSafetyValues.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace

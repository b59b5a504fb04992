<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlSMSAlarm
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlSMSAlarm))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtRetrySMS = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTimeoutSMSMax = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.chkDebugON = New System.Windows.Forms.CheckBox()
        Me.txtDesc8 = New Landador.Controlli.RegExTextBox2()
        Me.txtNumeriSMS8 = New Landador.Controlli.RegExTextBox2()
        Me.chkSMS8 = New System.Windows.Forms.CheckBox()
        Me.txtDesc7 = New Landador.Controlli.RegExTextBox2()
        Me.txtNumeriSMS7 = New Landador.Controlli.RegExTextBox2()
        Me.chkSMS7 = New System.Windows.Forms.CheckBox()
        Me.txtDesc6 = New Landador.Controlli.RegExTextBox2()
        Me.txtNumeriSMS6 = New Landador.Controlli.RegExTextBox2()
        Me.chkSMS6 = New System.Windows.Forms.CheckBox()
        Me.txtDesc5 = New Landador.Controlli.RegExTextBox2()
        Me.txtNumeriSMS5 = New Landador.Controlli.RegExTextBox2()
        Me.chkSMS5 = New System.Windows.Forms.CheckBox()
        Me.txtDesc4 = New Landador.Controlli.RegExTextBox2()
        Me.txtNumeriSMS4 = New Landador.Controlli.RegExTextBox2()
        Me.chkSMS4 = New System.Windows.Forms.CheckBox()
        Me.txtDesc3 = New Landador.Controlli.RegExTextBox2()
        Me.txtNumeriSMS3 = New Landador.Controlli.RegExTextBox2()
        Me.chkSMS3 = New System.Windows.Forms.CheckBox()
        Me.txtDesc2 = New Landador.Controlli.RegExTextBox2()
        Me.txtNumeriSMS2 = New Landador.Controlli.RegExTextBox2()
        Me.chkSMS2 = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtDesc1 = New Landador.Controlli.RegExTextBox2()
        Me.cmbFormatoSMS = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtTimeSeparazione = New System.Windows.Forms.NumericUpDown()
        Me.txtTimeoutSMS = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNumeriSMS1 = New Landador.Controlli.RegExTextBox2()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCentroServiziSMS = New Landador.Controlli.RegExTextBox2()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNomeImpianto = New Landador.Controlli.RegExTextBox2()
        Me.chkSMS1 = New System.Windows.Forms.CheckBox()
        CType(Me.txtRetrySMS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTimeoutSMSMax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTimeSeparazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTimeoutSMS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Font = Nothing
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Font = Nothing
        Me.Label3.Name = "Label3"
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = Nothing
        Me.Label7.AccessibleName = Nothing
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Font = Nothing
        Me.Label7.Name = "Label7"
        '
        'txtRetrySMS
        '
        Me.txtRetrySMS.AccessibleDescription = Nothing
        Me.txtRetrySMS.AccessibleName = Nothing
        resources.ApplyResources(Me.txtRetrySMS, "txtRetrySMS")
        Me.txtRetrySMS.Font = Nothing
        Me.txtRetrySMS.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.txtRetrySMS.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.txtRetrySMS.Name = "txtRetrySMS"
        Me.txtRetrySMS.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Font = Nothing
        Me.Label5.Name = "Label5"
        '
        'txtTimeoutSMSMax
        '
        Me.txtTimeoutSMSMax.AccessibleDescription = Nothing
        Me.txtTimeoutSMSMax.AccessibleName = Nothing
        resources.ApplyResources(Me.txtTimeoutSMSMax, "txtTimeoutSMSMax")
        Me.txtTimeoutSMSMax.Font = Nothing
        Me.txtTimeoutSMSMax.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.txtTimeoutSMSMax.Minimum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.txtTimeoutSMSMax.Name = "txtTimeoutSMSMax"
        Me.txtTimeoutSMSMax.Value = New Decimal(New Integer() {240, 0, 0, 0})
        '
        'Label22
        '
        Me.Label22.AccessibleDescription = Nothing
        Me.Label22.AccessibleName = Nothing
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Font = Nothing
        Me.Label22.Name = "Label22"
        '
        'chkDebugON
        '
        Me.chkDebugON.AccessibleDescription = Nothing
        Me.chkDebugON.AccessibleName = Nothing
        resources.ApplyResources(Me.chkDebugON, "chkDebugON")
        Me.chkDebugON.BackgroundImage = Nothing
        Me.chkDebugON.Font = Nothing
        Me.chkDebugON.Name = "chkDebugON"
        '
        'txtDesc8
        '
        Me.txtDesc8.AccessibleDescription = Nothing
        Me.txtDesc8.AccessibleName = Nothing
        resources.ApplyResources(Me.txtDesc8, "txtDesc8")
        Me.txtDesc8.BackgroundImage = Nothing
        Me.txtDesc8.Font = Nothing
        Me.txtDesc8.Name = "txtDesc8"
        Me.txtDesc8.Pattern = "^(.{0,64})$"
        '
        'txtNumeriSMS8
        '
        Me.txtNumeriSMS8.AccessibleDescription = Nothing
        Me.txtNumeriSMS8.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNumeriSMS8, "txtNumeriSMS8")
        Me.txtNumeriSMS8.BackgroundImage = Nothing
        Me.txtNumeriSMS8.Font = Nothing
        Me.txtNumeriSMS8.Name = "txtNumeriSMS8"
        Me.txtNumeriSMS8.Pattern = "^((\+?\d{6,20}(,\+?\d{6,20})*)|.{0})$"
        '
        'chkSMS8
        '
        Me.chkSMS8.AccessibleDescription = Nothing
        Me.chkSMS8.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSMS8, "chkSMS8")
        Me.chkSMS8.BackgroundImage = Nothing
        Me.chkSMS8.Font = Nothing
        Me.chkSMS8.Name = "chkSMS8"
        '
        'txtDesc7
        '
        Me.txtDesc7.AccessibleDescription = Nothing
        Me.txtDesc7.AccessibleName = Nothing
        resources.ApplyResources(Me.txtDesc7, "txtDesc7")
        Me.txtDesc7.BackgroundImage = Nothing
        Me.txtDesc7.Font = Nothing
        Me.txtDesc7.Name = "txtDesc7"
        Me.txtDesc7.Pattern = "^(.{0,64})$"
        '
        'txtNumeriSMS7
        '
        Me.txtNumeriSMS7.AccessibleDescription = Nothing
        Me.txtNumeriSMS7.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNumeriSMS7, "txtNumeriSMS7")
        Me.txtNumeriSMS7.BackgroundImage = Nothing
        Me.txtNumeriSMS7.Font = Nothing
        Me.txtNumeriSMS7.Name = "txtNumeriSMS7"
        Me.txtNumeriSMS7.Pattern = "^((\+?\d{6,20}(,\+?\d{6,20})*)|.{0})$"
        '
        'chkSMS7
        '
        Me.chkSMS7.AccessibleDescription = Nothing
        Me.chkSMS7.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSMS7, "chkSMS7")
        Me.chkSMS7.BackgroundImage = Nothing
        Me.chkSMS7.Font = Nothing
        Me.chkSMS7.Name = "chkSMS7"
        '
        'txtDesc6
        '
        Me.txtDesc6.AccessibleDescription = Nothing
        Me.txtDesc6.AccessibleName = Nothing
        resources.ApplyResources(Me.txtDesc6, "txtDesc6")
        Me.txtDesc6.BackgroundImage = Nothing
        Me.txtDesc6.Font = Nothing
        Me.txtDesc6.Name = "txtDesc6"
        Me.txtDesc6.Pattern = "^(.{0,64})$"
        '
        'txtNumeriSMS6
        '
        Me.txtNumeriSMS6.AccessibleDescription = Nothing
        Me.txtNumeriSMS6.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNumeriSMS6, "txtNumeriSMS6")
        Me.txtNumeriSMS6.BackgroundImage = Nothing
        Me.txtNumeriSMS6.Font = Nothing
        Me.txtNumeriSMS6.Name = "txtNumeriSMS6"
        Me.txtNumeriSMS6.Pattern = "^((\+?\d{6,20}(,\+?\d{6,20})*)|.{0})$"
        '
        'chkSMS6
        '
        Me.chkSMS6.AccessibleDescription = Nothing
        Me.chkSMS6.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSMS6, "chkSMS6")
        Me.chkSMS6.BackgroundImage = Nothing
        Me.chkSMS6.Font = Nothing
        Me.chkSMS6.Name = "chkSMS6"
        '
        'txtDesc5
        '
        Me.txtDesc5.AccessibleDescription = Nothing
        Me.txtDesc5.AccessibleName = Nothing
        resources.ApplyResources(Me.txtDesc5, "txtDesc5")
        Me.txtDesc5.BackgroundImage = Nothing
        Me.txtDesc5.Font = Nothing
        Me.txtDesc5.Name = "txtDesc5"
        Me.txtDesc5.Pattern = "^(.{0,64})$"
        '
        'txtNumeriSMS5
        '
        Me.txtNumeriSMS5.AccessibleDescription = Nothing
        Me.txtNumeriSMS5.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNumeriSMS5, "txtNumeriSMS5")
        Me.txtNumeriSMS5.BackgroundImage = Nothing
        Me.txtNumeriSMS5.Font = Nothing
        Me.txtNumeriSMS5.Name = "txtNumeriSMS5"
        Me.txtNumeriSMS5.Pattern = "^((\+?\d{6,20}(,\+?\d{6,20})*)|.{0})$"
        '
        'chkSMS5
        '
        Me.chkSMS5.AccessibleDescription = Nothing
        Me.chkSMS5.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSMS5, "chkSMS5")
        Me.chkSMS5.BackgroundImage = Nothing
        Me.chkSMS5.Font = Nothing
        Me.chkSMS5.Name = "chkSMS5"
        '
        'txtDesc4
        '
        Me.txtDesc4.AccessibleDescription = Nothing
        Me.txtDesc4.AccessibleName = Nothing
        resources.ApplyResources(Me.txtDesc4, "txtDesc4")
        Me.txtDesc4.BackgroundImage = Nothing
        Me.txtDesc4.Font = Nothing
        Me.txtDesc4.Name = "txtDesc4"
        Me.txtDesc4.Pattern = "^(.{0,64})$"
        '
        'txtNumeriSMS4
        '
        Me.txtNumeriSMS4.AccessibleDescription = Nothing
        Me.txtNumeriSMS4.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNumeriSMS4, "txtNumeriSMS4")
        Me.txtNumeriSMS4.BackgroundImage = Nothing
        Me.txtNumeriSMS4.Font = Nothing
        Me.txtNumeriSMS4.Name = "txtNumeriSMS4"
        Me.txtNumeriSMS4.Pattern = "^((\+?\d{6,20}(,\+?\d{6,20})*)|.{0})$"
        '
        'chkSMS4
        '
        Me.chkSMS4.AccessibleDescription = Nothing
        Me.chkSMS4.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSMS4, "chkSMS4")
        Me.chkSMS4.BackgroundImage = Nothing
        Me.chkSMS4.Font = Nothing
        Me.chkSMS4.Name = "chkSMS4"
        '
        'txtDesc3
        '
        Me.txtDesc3.AccessibleDescription = Nothing
        Me.txtDesc3.AccessibleName = Nothing
        resources.ApplyResources(Me.txtDesc3, "txtDesc3")
        Me.txtDesc3.BackgroundImage = Nothing
        Me.txtDesc3.Font = Nothing
        Me.txtDesc3.Name = "txtDesc3"
        Me.txtDesc3.Pattern = "^(.{0,64})$"
        '
        'txtNumeriSMS3
        '
        Me.txtNumeriSMS3.AccessibleDescription = Nothing
        Me.txtNumeriSMS3.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNumeriSMS3, "txtNumeriSMS3")
        Me.txtNumeriSMS3.BackgroundImage = Nothing
        Me.txtNumeriSMS3.Font = Nothing
        Me.txtNumeriSMS3.Name = "txtNumeriSMS3"
        Me.txtNumeriSMS3.Pattern = "^((\+?\d{6,20}(,\+?\d{6,20})*)|.{0})$"
        '
        'chkSMS3
        '
        Me.chkSMS3.AccessibleDescription = Nothing
        Me.chkSMS3.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSMS3, "chkSMS3")
        Me.chkSMS3.BackgroundImage = Nothing
        Me.chkSMS3.Font = Nothing
        Me.chkSMS3.Name = "chkSMS3"
        '
        'txtDesc2
        '
        Me.txtDesc2.AccessibleDescription = Nothing
        Me.txtDesc2.AccessibleName = Nothing
        resources.ApplyResources(Me.txtDesc2, "txtDesc2")
        Me.txtDesc2.BackgroundImage = Nothing
        Me.txtDesc2.Font = Nothing
        Me.txtDesc2.Name = "txtDesc2"
        Me.txtDesc2.Pattern = "^(.{0,64})$"
        '
        'txtNumeriSMS2
        '
        Me.txtNumeriSMS2.AccessibleDescription = Nothing
        Me.txtNumeriSMS2.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNumeriSMS2, "txtNumeriSMS2")
        Me.txtNumeriSMS2.BackgroundImage = Nothing
        Me.txtNumeriSMS2.Font = Nothing
        Me.txtNumeriSMS2.Name = "txtNumeriSMS2"
        Me.txtNumeriSMS2.Pattern = "^((\+?\d{6,20}(,\+?\d{6,20})*)|.{0})$"
        '
        'chkSMS2
        '
        Me.chkSMS2.AccessibleDescription = Nothing
        Me.chkSMS2.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSMS2, "chkSMS2")
        Me.chkSMS2.BackgroundImage = Nothing
        Me.chkSMS2.Font = Nothing
        Me.chkSMS2.Name = "chkSMS2"
        '
        'Label21
        '
        Me.Label21.AccessibleDescription = Nothing
        Me.Label21.AccessibleName = Nothing
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Font = Nothing
        Me.Label21.Name = "Label21"
        '
        'txtDesc1
        '
        Me.txtDesc1.AccessibleDescription = Nothing
        Me.txtDesc1.AccessibleName = Nothing
        resources.ApplyResources(Me.txtDesc1, "txtDesc1")
        Me.txtDesc1.BackgroundImage = Nothing
        Me.txtDesc1.Font = Nothing
        Me.txtDesc1.Name = "txtDesc1"
        Me.txtDesc1.Pattern = "^(.{0,64})$"
        '
        'cmbFormatoSMS
        '
        Me.cmbFormatoSMS.AccessibleDescription = Nothing
        Me.cmbFormatoSMS.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbFormatoSMS, "cmbFormatoSMS")
        Me.cmbFormatoSMS.BackgroundImage = Nothing
        Me.cmbFormatoSMS.DisplayMember = "Nome"
        Me.cmbFormatoSMS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormatoSMS.Font = Nothing
        Me.cmbFormatoSMS.Name = "cmbFormatoSMS"
        Me.cmbFormatoSMS.ValueMember = "ID"
        '
        'Label20
        '
        Me.Label20.AccessibleDescription = Nothing
        Me.Label20.AccessibleName = Nothing
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Font = Nothing
        Me.Label20.Name = "Label20"
        '
        'txtTimeSeparazione
        '
        Me.txtTimeSeparazione.AccessibleDescription = Nothing
        Me.txtTimeSeparazione.AccessibleName = Nothing
        resources.ApplyResources(Me.txtTimeSeparazione, "txtTimeSeparazione")
        Me.txtTimeSeparazione.Font = Nothing
        Me.txtTimeSeparazione.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.txtTimeSeparazione.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtTimeSeparazione.Name = "txtTimeSeparazione"
        Me.txtTimeSeparazione.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'txtTimeoutSMS
        '
        Me.txtTimeoutSMS.AccessibleDescription = Nothing
        Me.txtTimeoutSMS.AccessibleName = Nothing
        resources.ApplyResources(Me.txtTimeoutSMS, "txtTimeoutSMS")
        Me.txtTimeoutSMS.Font = Nothing
        Me.txtTimeoutSMS.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.txtTimeoutSMS.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.txtTimeoutSMS.Name = "txtTimeoutSMS"
        Me.txtTimeoutSMS.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Font = Nothing
        Me.Label2.Name = "Label2"
        '
        'txtNumeriSMS1
        '
        Me.txtNumeriSMS1.AccessibleDescription = Nothing
        Me.txtNumeriSMS1.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNumeriSMS1, "txtNumeriSMS1")
        Me.txtNumeriSMS1.BackgroundImage = Nothing
        Me.txtNumeriSMS1.Font = Nothing
        Me.txtNumeriSMS1.Name = "txtNumeriSMS1"
        Me.txtNumeriSMS1.Pattern = "^((\+?\d{6,20}(,\+?\d{6,20})*)|.{0})$"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Font = Nothing
        Me.Label1.Name = "Label1"
        '
        'txtCentroServiziSMS
        '
        Me.txtCentroServiziSMS.AccessibleDescription = Nothing
        Me.txtCentroServiziSMS.AccessibleName = Nothing
        resources.ApplyResources(Me.txtCentroServiziSMS, "txtCentroServiziSMS")
        Me.txtCentroServiziSMS.BackgroundImage = Nothing
        Me.txtCentroServiziSMS.Font = Nothing
        Me.txtCentroServiziSMS.Name = "txtCentroServiziSMS"
        Me.txtCentroServiziSMS.Pattern = "^(\+?\d{6,20}|.{0})$"
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = Nothing
        Me.Label6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Font = Nothing
        Me.Label6.Name = "Label6"
        '
        'txtNomeImpianto
        '
        Me.txtNomeImpianto.AccessibleDescription = Nothing
        Me.txtNomeImpianto.AccessibleName = Nothing
        resources.ApplyResources(Me.txtNomeImpianto, "txtNomeImpianto")
        Me.txtNomeImpianto.BackgroundImage = Nothing
        Me.txtNomeImpianto.Font = Nothing
        Me.txtNomeImpianto.Name = "txtNomeImpianto"
        Me.txtNomeImpianto.Pattern = "^(.{0,64})$"
        '
        'chkSMS1
        '
        Me.chkSMS1.AccessibleDescription = Nothing
        Me.chkSMS1.AccessibleName = Nothing
        resources.ApplyResources(Me.chkSMS1, "chkSMS1")
        Me.chkSMS1.BackgroundImage = Nothing
        Me.chkSMS1.Font = Nothing
        Me.chkSMS1.Name = "chkSMS1"
        '
        'ctlSMSAlarm
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtRetrySMS)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTimeoutSMSMax)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.chkDebugON)
        Me.Controls.Add(Me.txtDesc8)
        Me.Controls.Add(Me.txtNumeriSMS8)
        Me.Controls.Add(Me.chkSMS8)
        Me.Controls.Add(Me.txtDesc7)
        Me.Controls.Add(Me.txtNumeriSMS7)
        Me.Controls.Add(Me.chkSMS7)
        Me.Controls.Add(Me.txtDesc6)
        Me.Controls.Add(Me.txtNumeriSMS6)
        Me.Controls.Add(Me.chkSMS6)
        Me.Controls.Add(Me.txtDesc5)
        Me.Controls.Add(Me.txtNumeriSMS5)
        Me.Controls.Add(Me.chkSMS5)
        Me.Controls.Add(Me.txtDesc4)
        Me.Controls.Add(Me.txtNumeriSMS4)
        Me.Controls.Add(Me.chkSMS4)
        Me.Controls.Add(Me.txtDesc3)
        Me.Controls.Add(Me.txtNumeriSMS3)
        Me.Controls.Add(Me.chkSMS3)
        Me.Controls.Add(Me.txtDesc2)
        Me.Controls.Add(Me.txtNumeriSMS2)
        Me.Controls.Add(Me.chkSMS2)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtDesc1)
        Me.Controls.Add(Me.cmbFormatoSMS)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtTimeSeparazione)
        Me.Controls.Add(Me.txtTimeoutSMS)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNumeriSMS1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCentroServiziSMS)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtNomeImpianto)
        Me.Controls.Add(Me.chkSMS1)
        Me.Name = "ctlSMSAlarm"
        CType(Me.txtRetrySMS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTimeoutSMSMax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTimeSeparazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTimeoutSMS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtRetrySMS As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTimeoutSMSMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents chkDebugON As System.Windows.Forms.CheckBox
    Friend WithEvents txtDesc8 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNumeriSMS8 As Landador.Controlli.RegExTextBox2
    Friend WithEvents chkSMS8 As System.Windows.Forms.CheckBox
    Friend WithEvents txtDesc7 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNumeriSMS7 As Landador.Controlli.RegExTextBox2
    Friend WithEvents chkSMS7 As System.Windows.Forms.CheckBox
    Friend WithEvents txtDesc6 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNumeriSMS6 As Landador.Controlli.RegExTextBox2
    Friend WithEvents chkSMS6 As System.Windows.Forms.CheckBox
    Friend WithEvents txtDesc5 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNumeriSMS5 As Landador.Controlli.RegExTextBox2
    Friend WithEvents chkSMS5 As System.Windows.Forms.CheckBox
    Friend WithEvents txtDesc4 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNumeriSMS4 As Landador.Controlli.RegExTextBox2
    Friend WithEvents chkSMS4 As System.Windows.Forms.CheckBox
    Friend WithEvents txtDesc3 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNumeriSMS3 As Landador.Controlli.RegExTextBox2
    Friend WithEvents chkSMS3 As System.Windows.Forms.CheckBox
    Friend WithEvents txtDesc2 As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtNumeriSMS2 As Landador.Controlli.RegExTextBox2
    Friend WithEvents chkSMS2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtDesc1 As Landador.Controlli.RegExTextBox2
    Friend WithEvents cmbFormatoSMS As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtTimeSeparazione As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtTimeoutSMS As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNumeriSMS1 As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCentroServiziSMS As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNomeImpianto As Landador.Controlli.RegExTextBox2
    Friend WithEvents chkSMS1 As System.Windows.Forms.CheckBox

End Class

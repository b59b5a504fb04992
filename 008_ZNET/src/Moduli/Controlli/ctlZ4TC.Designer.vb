Namespace Moduli.Controlli
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlZ4TC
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlZ4TC))
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnLeggiConfig = New System.Windows.Forms.Button()
        Me.btnInviaConfig = New System.Windows.Forms.Button()
        Me.gbImpostazioni = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbFiltro4 = New System.Windows.Forms.ComboBox()
        Me.cmbTipoIngresso4 = New System.Windows.Forms.ComboBox()
        Me.cmbFiltro3 = New System.Windows.Forms.ComboBox()
        Me.cmbTipoIngresso3 = New System.Windows.Forms.ComboBox()
        Me.cmbFiltro2 = New System.Windows.Forms.ComboBox()
        Me.cmbTipoIngresso2 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbFiltro1 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbTipoIngresso1 = New System.Windows.Forms.ComboBox()
        Me.grpParity = New System.Windows.Forms.GroupBox()
        Me.rbDispari = New System.Windows.Forms.RadioButton()
        Me.rbPari = New System.Windows.Forms.RadioButton()
        Me.rbNessuna = New System.Windows.Forms.RadioButton()
        Me.txtIndirizzoLetto = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkRitardoRisposta = New System.Windows.Forms.CheckBox()
        Me.chkRaddoppioVelocita = New System.Windows.Forms.CheckBox()
        Me.gbImpostazioni.SuspendLayout()
        Me.grpParity.SuspendLayout()
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'gbImpostazioni
        '
        Me.gbImpostazioni.AccessibleDescription = Nothing
        Me.gbImpostazioni.AccessibleName = Nothing
        resources.ApplyResources(Me.gbImpostazioni, "gbImpostazioni")
        Me.gbImpostazioni.BackgroundImage = Nothing
        Me.gbImpostazioni.Controls.Add(Me.Label7)
        Me.gbImpostazioni.Controls.Add(Me.Label8)
        Me.gbImpostazioni.Controls.Add(Me.Label6)
        Me.gbImpostazioni.Controls.Add(Me.Label5)
        Me.gbImpostazioni.Controls.Add(Me.cmbFiltro4)
        Me.gbImpostazioni.Controls.Add(Me.cmbTipoIngresso4)
        Me.gbImpostazioni.Controls.Add(Me.cmbFiltro3)
        Me.gbImpostazioni.Controls.Add(Me.cmbTipoIngresso3)
        Me.gbImpostazioni.Controls.Add(Me.cmbFiltro2)
        Me.gbImpostazioni.Controls.Add(Me.cmbTipoIngresso2)
        Me.gbImpostazioni.Controls.Add(Me.Label4)
        Me.gbImpostazioni.Controls.Add(Me.cmbFiltro1)
        Me.gbImpostazioni.Controls.Add(Me.Label3)
        Me.gbImpostazioni.Controls.Add(Me.cmbTipoIngresso1)
        Me.gbImpostazioni.Controls.Add(Me.grpParity)
        Me.gbImpostazioni.Controls.Add(Me.txtIndirizzoLetto)
        Me.gbImpostazioni.Controls.Add(Me.Label13)
        Me.gbImpostazioni.Controls.Add(Me.cmbBaudRate)
        Me.gbImpostazioni.Controls.Add(Me.Label12)
        Me.gbImpostazioni.Controls.Add(Me.chkRitardoRisposta)
        Me.gbImpostazioni.Controls.Add(Me.chkRaddoppioVelocita)
        Me.gbImpostazioni.Name = "gbImpostazioni"
        Me.gbImpostazioni.TabStop = False
        '
        'Label7
        '
        Me.Label7.AccessibleDescription = Nothing
        Me.Label7.AccessibleName = Nothing
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        Me.Label8.AccessibleDescription = Nothing
        Me.Label8.AccessibleName = Nothing
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label6
        '
        Me.Label6.AccessibleDescription = Nothing
        Me.Label6.AccessibleName = Nothing
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'cmbFiltro4
        '
        Me.cmbFiltro4.AccessibleDescription = Nothing
        Me.cmbFiltro4.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbFiltro4, "cmbFiltro4")
        Me.cmbFiltro4.BackgroundImage = Nothing
        Me.cmbFiltro4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltro4.Name = "cmbFiltro4"
        '
        'cmbTipoIngresso4
        '
        Me.cmbTipoIngresso4.AccessibleDescription = Nothing
        Me.cmbTipoIngresso4.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbTipoIngresso4, "cmbTipoIngresso4")
        Me.cmbTipoIngresso4.BackgroundImage = Nothing
        Me.cmbTipoIngresso4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoIngresso4.Name = "cmbTipoIngresso4"
        '
        'cmbFiltro3
        '
        Me.cmbFiltro3.AccessibleDescription = Nothing
        Me.cmbFiltro3.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbFiltro3, "cmbFiltro3")
        Me.cmbFiltro3.BackgroundImage = Nothing
        Me.cmbFiltro3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltro3.Name = "cmbFiltro3"
        '
        'cmbTipoIngresso3
        '
        Me.cmbTipoIngresso3.AccessibleDescription = Nothing
        Me.cmbTipoIngresso3.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbTipoIngresso3, "cmbTipoIngresso3")
        Me.cmbTipoIngresso3.BackgroundImage = Nothing
        Me.cmbTipoIngresso3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoIngresso3.Name = "cmbTipoIngresso3"
        '
        'cmbFiltro2
        '
        Me.cmbFiltro2.AccessibleDescription = Nothing
        Me.cmbFiltro2.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbFiltro2, "cmbFiltro2")
        Me.cmbFiltro2.BackgroundImage = Nothing
        Me.cmbFiltro2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltro2.Name = "cmbFiltro2"
        '
        'cmbTipoIngresso2
        '
        Me.cmbTipoIngresso2.AccessibleDescription = Nothing
        Me.cmbTipoIngresso2.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbTipoIngresso2, "cmbTipoIngresso2")
        Me.cmbTipoIngresso2.BackgroundImage = Nothing
        Me.cmbTipoIngresso2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoIngresso2.Name = "cmbTipoIngresso2"
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'cmbFiltro1
        '
        Me.cmbFiltro1.AccessibleDescription = Nothing
        Me.cmbFiltro1.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbFiltro1, "cmbFiltro1")
        Me.cmbFiltro1.BackgroundImage = Nothing
        Me.cmbFiltro1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiltro1.Name = "cmbFiltro1"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cmbTipoIngresso1
        '
        Me.cmbTipoIngresso1.AccessibleDescription = Nothing
        Me.cmbTipoIngresso1.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbTipoIngresso1, "cmbTipoIngresso1")
        Me.cmbTipoIngresso1.BackgroundImage = Nothing
        Me.cmbTipoIngresso1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoIngresso1.Name = "cmbTipoIngresso1"
        '
        'grpParity
        '
        Me.grpParity.AccessibleDescription = Nothing
        Me.grpParity.AccessibleName = Nothing
        resources.ApplyResources(Me.grpParity, "grpParity")
        Me.grpParity.BackgroundImage = Nothing
        Me.grpParity.Controls.Add(Me.rbDispari)
        Me.grpParity.Controls.Add(Me.rbPari)
        Me.grpParity.Controls.Add(Me.rbNessuna)
        Me.grpParity.Name = "grpParity"
        Me.grpParity.TabStop = False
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
        'chkRitardoRisposta
        '
        Me.chkRitardoRisposta.AccessibleDescription = Nothing
        Me.chkRitardoRisposta.AccessibleName = Nothing
        resources.ApplyResources(Me.chkRitardoRisposta, "chkRitardoRisposta")
        Me.chkRitardoRisposta.BackgroundImage = Nothing
        Me.chkRitardoRisposta.Name = "chkRitardoRisposta"
        '
        'chkRaddoppioVelocita
        '
        Me.chkRaddoppioVelocita.AccessibleDescription = Nothing
        Me.chkRaddoppioVelocita.AccessibleName = Nothing
        resources.ApplyResources(Me.chkRaddoppioVelocita, "chkRaddoppioVelocita")
        Me.chkRaddoppioVelocita.BackgroundImage = Nothing
        Me.chkRaddoppioVelocita.Name = "chkRaddoppioVelocita"
        '
        'ctlZ4TC
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnLeggiConfig)
        Me.Controls.Add(Me.btnInviaConfig)
        Me.Controls.Add(Me.gbImpostazioni)
        Me.Name = "ctlZ4TC"
        Me.gbImpostazioni.ResumeLayout(False)
        Me.grpParity.ResumeLayout(False)
        CType(Me.txtIndirizzoLetto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents btnReset As System.Windows.Forms.Button
    Protected WithEvents btnLeggiConfig As System.Windows.Forms.Button
    Protected WithEvents btnInviaConfig As System.Windows.Forms.Button
    Friend WithEvents gbImpostazioni As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbFiltro4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoIngresso4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFiltro3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoIngresso3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFiltro2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTipoIngresso2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbFiltro1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbTipoIngresso1 As System.Windows.Forms.ComboBox
    Friend WithEvents grpParity As System.Windows.Forms.GroupBox
    Friend WithEvents rbDispari As System.Windows.Forms.RadioButton
    Friend WithEvents rbPari As System.Windows.Forms.RadioButton
    Friend WithEvents rbNessuna As System.Windows.Forms.RadioButton
    Protected WithEvents txtIndirizzoLetto As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkRitardoRisposta As System.Windows.Forms.CheckBox
    Friend WithEvents chkRaddoppioVelocita As System.Windows.Forms.CheckBox

End Class
End Namespace

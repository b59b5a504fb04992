<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlPortaSeriale
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione componenti Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione componenti Windows Form
    'Può essere modificata in Progettazione componenti Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPortaSeriale))
        Me.gb = New System.Windows.Forms.GroupBox
        Me.lblPortaCOM = New System.Windows.Forms.Label
        Me.cmbPortaCOM = New System.Windows.Forms.ComboBox
        Me.grpParità = New System.Windows.Forms.GroupBox
        Me.rbDispari = New System.Windows.Forms.RadioButton
        Me.rbPari = New System.Windows.Forms.RadioButton
        Me.rbNessuna = New System.Windows.Forms.RadioButton
        Me.txtTimeout = New Landador.Controlli.RegExTextBox2
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbStopBits = New System.Windows.Forms.ComboBox
        Me.cmbBaudrate = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbDataBits = New System.Windows.Forms.ComboBox
        Me.gb.SuspendLayout()
        Me.grpParità.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb
        '
        Me.gb.AccessibleDescription = Nothing
        Me.gb.AccessibleName = Nothing
        resources.ApplyResources(Me.gb, "gb")
        Me.gb.BackgroundImage = Nothing
        Me.gb.Controls.Add(Me.lblPortaCOM)
        Me.gb.Controls.Add(Me.cmbPortaCOM)
        Me.gb.Controls.Add(Me.grpParità)
        Me.gb.Controls.Add(Me.txtTimeout)
        Me.gb.Controls.Add(Me.Label1)
        Me.gb.Controls.Add(Me.Label3)
        Me.gb.Controls.Add(Me.Label4)
        Me.gb.Controls.Add(Me.cmbStopBits)
        Me.gb.Controls.Add(Me.cmbBaudrate)
        Me.gb.Controls.Add(Me.Label2)
        Me.gb.Controls.Add(Me.cmbDataBits)
        Me.gb.Name = "gb"
        Me.gb.TabStop = False
        '
        'lblPortaCOM
        '
        Me.lblPortaCOM.AccessibleDescription = Nothing
        Me.lblPortaCOM.AccessibleName = Nothing
        resources.ApplyResources(Me.lblPortaCOM, "lblPortaCOM")
        Me.lblPortaCOM.Name = "lblPortaCOM"
        '
        'cmbPortaCOM
        '
        Me.cmbPortaCOM.AccessibleDescription = Nothing
        Me.cmbPortaCOM.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbPortaCOM, "cmbPortaCOM")
        Me.cmbPortaCOM.BackgroundImage = Nothing
        Me.cmbPortaCOM.Name = "cmbPortaCOM"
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
        'txtTimeout
        '
        Me.txtTimeout.AccessibleDescription = Nothing
        Me.txtTimeout.AccessibleName = Nothing
        resources.ApplyResources(Me.txtTimeout, "txtTimeout")
        Me.txtTimeout.BackgroundImage = Nothing
        Me.txtTimeout.MaxValue = "10000"
        Me.txtTimeout.MinValue = "10"
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Pattern = "^(-?[0-9]+)$"
        Me.txtTimeout.RegExMsgType = Landador.RegularExpressions.RegExp.Patterns.OnlyNumbers
        Me.txtTimeout.RegExType = Landador.RegularExpressions.RegExp.Patterns.OnlyNumbers
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'cmbStopBits
        '
        Me.cmbStopBits.AccessibleDescription = Nothing
        Me.cmbStopBits.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbStopBits, "cmbStopBits")
        Me.cmbStopBits.BackgroundImage = Nothing
        Me.cmbStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopBits.Name = "cmbStopBits"
        '
        'cmbBaudrate
        '
        Me.cmbBaudrate.AccessibleDescription = Nothing
        Me.cmbBaudrate.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbBaudrate, "cmbBaudrate")
        Me.cmbBaudrate.BackgroundImage = Nothing
        Me.cmbBaudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudrate.Name = "cmbBaudrate"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cmbDataBits
        '
        Me.cmbDataBits.AccessibleDescription = Nothing
        Me.cmbDataBits.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbDataBits, "cmbDataBits")
        Me.cmbDataBits.BackgroundImage = Nothing
        Me.cmbDataBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDataBits.Name = "cmbDataBits"
        '
        'ctlPortaSeriale
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.gb)
        Me.Name = "ctlPortaSeriale"
        Me.gb.ResumeLayout(False)
        Me.gb.PerformLayout()
        Me.grpParità.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gb As System.Windows.Forms.GroupBox
    Friend WithEvents lblPortaCOM As System.Windows.Forms.Label
    Friend WithEvents cmbPortaCOM As System.Windows.Forms.ComboBox
    Friend WithEvents grpParità As System.Windows.Forms.GroupBox
    Friend WithEvents rbDispari As System.Windows.Forms.RadioButton
    Friend WithEvents rbPari As System.Windows.Forms.RadioButton
    Friend WithEvents rbNessuna As System.Windows.Forms.RadioButton
    Friend WithEvents txtTimeout As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBaudrate As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbDataBits As System.Windows.Forms.ComboBox

End Class

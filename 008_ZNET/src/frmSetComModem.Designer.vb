<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetComModem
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

    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents cmbPortaCOM As System.Windows.Forms.ComboBox
    Friend WithEvents lblPortaCOM As System.Windows.Forms.Label
    Friend WithEvents txtTimeout As Landador.Controlli.RegExTextBox2
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpParità As System.Windows.Forms.GroupBox
    Friend WithEvents rbDispari As System.Windows.Forms.RadioButton
    Friend WithEvents rbPari As System.Windows.Forms.RadioButton
    Friend WithEvents rbNessuna As System.Windows.Forms.RadioButton
    Friend WithEvents cmbStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDataBits As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBaudrate As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbModem As C1.Win.C1List.C1Combo
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetComModem))
        Dim CaptionStyleC11 As C1.Win.C1List.Style = New C1.Win.C1List.Style
        Dim EvenRowStyleC11 As C1.Win.C1List.Style = New C1.Win.C1List.Style
        Dim FooterStyleC11 As C1.Win.C1List.Style = New C1.Win.C1List.Style
        Dim HeadingStyleC11 As C1.Win.C1List.Style = New C1.Win.C1List.Style
        Dim HighLightRowStyleC11 As C1.Win.C1List.Style = New C1.Win.C1List.Style
        Dim OddRowStyleC11 As C1.Win.C1List.Style = New C1.Win.C1List.Style
        Dim SelectedStyleC11 As C1.Win.C1List.Style = New C1.Win.C1List.Style
        Dim StyleC11 As C1.Win.C1List.Style = New C1.Win.C1List.Style
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.cmbPortaCOM = New System.Windows.Forms.ComboBox
        Me.lblPortaCOM = New System.Windows.Forms.Label
        Me.txtTimeout = New Landador.Controlli.RegExTextBox2
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbStopBits = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbDataBits = New System.Windows.Forms.ComboBox
        Me.cmbBaudrate = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpParità = New System.Windows.Forms.GroupBox
        Me.rbDispari = New System.Windows.Forms.RadioButton
        Me.rbPari = New System.Windows.Forms.RadioButton
        Me.rbNessuna = New System.Windows.Forms.RadioButton
        Me.btnHelp = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbModem = New C1.Win.C1List.C1Combo
        Me.grpParità.SuspendLayout()
        CType(Me.cmbModem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Name = "btnAnnulla"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        '
        'cmbPortaCOM
        '
        resources.ApplyResources(Me.cmbPortaCOM, "cmbPortaCOM")
        Me.cmbPortaCOM.Name = "cmbPortaCOM"
        '
        'lblPortaCOM
        '
        resources.ApplyResources(Me.lblPortaCOM, "lblPortaCOM")
        Me.lblPortaCOM.Name = "lblPortaCOM"
        '
        'txtTimeout
        '
        resources.ApplyResources(Me.txtTimeout, "txtTimeout")
        Me.txtTimeout.MaxValue = "10000"
        Me.txtTimeout.MinValue = "10"
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Pattern = "^(-?[0-9]+)$"
        Me.txtTimeout.RegExType = Landador.RegularExpressions.RegExp.Patterns.Numeric
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cmbStopBits
        '
        Me.cmbStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbStopBits, "cmbStopBits")
        Me.cmbStopBits.Name = "cmbStopBits"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cmbDataBits
        '
        Me.cmbDataBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbDataBits, "cmbDataBits")
        Me.cmbDataBits.Name = "cmbDataBits"
        '
        'cmbBaudrate
        '
        Me.cmbBaudrate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbBaudrate, "cmbBaudrate")
        Me.cmbBaudrate.Name = "cmbBaudrate"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'grpParità
        '
        Me.grpParità.Controls.Add(Me.rbDispari)
        Me.grpParità.Controls.Add(Me.rbPari)
        Me.grpParità.Controls.Add(Me.rbNessuna)
        resources.ApplyResources(Me.grpParità, "grpParità")
        Me.grpParità.Name = "grpParità"
        Me.grpParità.TabStop = False
        '
        'rbDispari
        '
        resources.ApplyResources(Me.rbDispari, "rbDispari")
        Me.rbDispari.Name = "rbDispari"
        '
        'rbPari
        '
        resources.ApplyResources(Me.rbPari, "rbPari")
        Me.rbPari.Name = "rbPari"
        '
        'rbNessuna
        '
        resources.ApplyResources(Me.rbNessuna, "rbNessuna")
        Me.rbNessuna.Name = "rbNessuna"
        '
        'btnHelp
        '
        resources.ApplyResources(Me.btnHelp, "btnHelp")
        Me.btnHelp.Name = "btnHelp"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'cmbModem
        '
        Me.cmbModem.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.cmbModem.Caption = ""
        Me.cmbModem.CaptionHeight = 17
        Me.cmbModem.CaptionStyle = CaptionStyleC11
        Me.cmbModem.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbModem.ColumnCaptionHeight = 17
        Me.cmbModem.ColumnFooterHeight = 17
        Me.cmbModem.ColumnHeaders = False
        Me.cmbModem.ColumnWidth = 100
        Me.cmbModem.ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownList
        Me.cmbModem.ContentHeight = 16
        Me.cmbModem.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.cmbModem.EditorBackColor = System.Drawing.SystemColors.Window
        Me.cmbModem.EditorFont = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmbModem.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbModem.EditorHeight = 16
        Me.cmbModem.EvenRowStyle = EvenRowStyleC11
        Me.cmbModem.ExtendRightColumn = True
        Me.cmbModem.FooterStyle = FooterStyleC11
        Me.cmbModem.HeadingStyle = HeadingStyleC11
        Me.cmbModem.HighLightRowStyle = HighLightRowStyleC11
        Me.cmbModem.Images.Add(CType(resources.GetObject("cmbModem.Images"), System.Drawing.Image))
        Me.cmbModem.ItemHeight = 15
        resources.ApplyResources(Me.cmbModem, "cmbModem")
        Me.cmbModem.MatchEntryTimeout = CType(2000, Long)
        Me.cmbModem.MaxDropDownItems = CType(5, Short)
        Me.cmbModem.MaxLength = 32767
        Me.cmbModem.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.cmbModem.Name = "cmbModem"
        Me.cmbModem.OddRowStyle = OddRowStyleC11
        Me.cmbModem.RowDivider.Color = CType(resources.GetObject("resource.Color"), System.Drawing.Color)
        Me.cmbModem.RowDivider.Style = CType(resources.GetObject("resource.Style"), C1.Win.C1List.LineStyleEnum)
        Me.cmbModem.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.cmbModem.SelectedStyle = SelectedStyleC11
        Me.cmbModem.Style = StyleC11
        Me.cmbModem.PropBag = resources.GetString("cmbModem.PropBag")
        '
        'frmSetComModem
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.cmbModem)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.txtTimeout)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbStopBits)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbDataBits)
        Me.Controls.Add(Me.cmbBaudrate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grpParità)
        Me.Controls.Add(Me.cmbPortaCOM)
        Me.Controls.Add(Me.lblPortaCOM)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetComModem"
        Me.ShowInTaskbar = False
        Me.Tag = "Guida/Opzioni/ParametriSerialeModem.htm"
        Me.grpParità.ResumeLayout(False)
        CType(Me.cmbModem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

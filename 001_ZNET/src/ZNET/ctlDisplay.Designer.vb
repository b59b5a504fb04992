Namespace ZNET
Partial Class ctlDisplay
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        RemoveHandler cmbPagine.SelectedValueChanged, AddressOf cmbPagine_SelectedValueChanged
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnChiudi As System.Windows.Forms.Button
    Friend WithEvents dispContainer As System.Windows.Forms.Panel
    Friend WithEvents cmbPagine As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form.
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlDisplay))
        Me.bp = New Landador.Controlli.BlendPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.dispContainer = New System.Windows.Forms.Panel
        Me.cmbPagine = New System.Windows.Forms.ComboBox
        Me.btnChiudi = New System.Windows.Forms.Button
        Me.bp.SuspendLayout()
        Me.SuspendLayout()
        '
        'bp
        '
        Me.bp.AccessibleDescription = Nothing
        Me.bp.AccessibleName = Nothing
        resources.ApplyResources(Me.bp, "bp")
        Me.bp.Controls.Add(Me.Label1)
        Me.bp.Controls.Add(Me.dispContainer)
        Me.bp.Controls.Add(Me.cmbPagine)
        Me.bp.Controls.Add(Me.btnChiudi)
        Me.bp.Font = Nothing
        Me.bp.Name = "bp"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Name = "Label1"
        '
        'dispContainer
        '
        Me.dispContainer.AccessibleDescription = Nothing
        Me.dispContainer.AccessibleName = Nothing
        resources.ApplyResources(Me.dispContainer, "dispContainer")
        Me.dispContainer.BackColor = System.Drawing.Color.Transparent
        Me.dispContainer.BackgroundImage = Nothing
        Me.dispContainer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dispContainer.Font = Nothing
        Me.dispContainer.Name = "dispContainer"
        '
        'cmbPagine
        '
        Me.cmbPagine.AccessibleDescription = Nothing
        Me.cmbPagine.AccessibleName = Nothing
        resources.ApplyResources(Me.cmbPagine, "cmbPagine")
        Me.cmbPagine.BackColor = System.Drawing.SystemColors.Window
        Me.cmbPagine.BackgroundImage = Nothing
        Me.cmbPagine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPagine.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbPagine.Name = "cmbPagine"
        '
        'btnChiudi
        '
        Me.btnChiudi.AccessibleDescription = Nothing
        Me.btnChiudi.AccessibleName = Nothing
        resources.ApplyResources(Me.btnChiudi, "btnChiudi")
        Me.btnChiudi.BackColor = System.Drawing.Color.Transparent
        Me.btnChiudi.BackgroundImage = Nothing
        Me.btnChiudi.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.UseVisualStyleBackColor = False
        '
        'ctlDisplay
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.bp)
        Me.Name = "ctlDisplay"
        '"ctlDisplay" non è considerato un vero nome di finestra.
        '  Questo valore viene ignorato.
        Me.Tag = "Guida/Menu/Display.htm"
        Me.bp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bp As Landador.Controlli.BlendPanel
End Class
End Namespace

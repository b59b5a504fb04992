Namespace Controlli

Partial Public Class ControlCollectionEditorDialog
    Inherits Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If

        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lbAvailable As System.Windows.Forms.ListBox
    Friend WithEvents lbSelected As System.Windows.Forms.ListBox
    Friend WithEvents lblAvailable As System.Windows.Forms.Label
    Friend WithEvents lblSelected As System.Windows.Forms.Label
    Friend WithEvents btnDeSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnDeSelect As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkFilter As System.Windows.Forms.CheckBox
    Friend WithEvents cmbFilters As System.Windows.Forms.ComboBox

    'Richiesta da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lbAvailable = New System.Windows.Forms.ListBox
        Me.lbSelected = New System.Windows.Forms.ListBox
        Me.lblAvailable = New System.Windows.Forms.Label
        Me.lblSelected = New System.Windows.Forms.Label
        Me.btnDeSelectAll = New System.Windows.Forms.Button
        Me.btnDeSelect = New System.Windows.Forms.Button
        Me.btnSelect = New System.Windows.Forms.Button
        Me.btnSelectAll = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkFilter = New System.Windows.Forms.CheckBox
        Me.cmbFilters = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'lbAvailable
        '
        Me.lbAvailable.Location = New System.Drawing.Point(8, 32)
        Me.lbAvailable.Name = "lbAvailable"
        Me.lbAvailable.Size = New System.Drawing.Size(160, 277)
        Me.lbAvailable.TabIndex = 0
        '
        'lbSelected
        '
        Me.lbSelected.Location = New System.Drawing.Point(240, 32)
        Me.lbSelected.Name = "lbSelected"
        Me.lbSelected.Size = New System.Drawing.Size(160, 277)
        Me.lbSelected.TabIndex = 3
        '
        'lblAvailable
        '
        Me.lblAvailable.AutoSize = True
        Me.lblAvailable.Location = New System.Drawing.Point(8, 8)
        Me.lblAvailable.Name = "lblAvailable"
        Me.lblAvailable.Size = New System.Drawing.Size(99, 16)
        Me.lblAvailable.TabIndex = 1
        Me.lblAvailable.Text = "&Contained Controls"
        '
        'lblSelected
        '
        Me.lblSelected.AutoSize = True
        Me.lblSelected.Location = New System.Drawing.Point(240, 8)
        Me.lblSelected.Name = "lblSelected"
        Me.lblSelected.Size = New System.Drawing.Size(97, 16)
        Me.lblSelected.TabIndex = 1
        Me.lblSelected.Text = "Selected C&ontrols"
        '
        'btnDeSelectAll
        '
        Me.btnDeSelectAll.Location = New System.Drawing.Point(176, 208)
        Me.btnDeSelectAll.Name = "btnDeSelectAll"
        Me.btnDeSelectAll.Size = New System.Drawing.Size(56, 23)
        Me.btnDeSelectAll.TabIndex = 5
        Me.btnDeSelectAll.Text = "<<"
        '
        'btnDeSelect
        '
        Me.btnDeSelect.Location = New System.Drawing.Point(176, 168)
        Me.btnDeSelect.Name = "btnDeSelect"
        Me.btnDeSelect.Size = New System.Drawing.Size(56, 23)
        Me.btnDeSelect.TabIndex = 4
        Me.btnDeSelect.Text = "<"
        '
        'btnSelect
        '
        Me.btnSelect.Location = New System.Drawing.Point(176, 128)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(56, 23)
        Me.btnSelect.TabIndex = 1
        Me.btnSelect.Text = ">"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Location = New System.Drawing.Point(176, 88)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(56, 23)
        Me.btnSelectAll.TabIndex = 2
        Me.btnSelectAll.Text = ">>"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(328, 320)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(240, 320)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        '
        'chkFilter
        '
        Me.chkFilter.Location = New System.Drawing.Point(8, 320)
        Me.chkFilter.Name = "chkFilter"
        Me.chkFilter.Size = New System.Drawing.Size(16, 21)
        Me.chkFilter.TabIndex = 6
        '
        'cmbFilters
        '
        Me.cmbFilters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFilters.Enabled = False
        Me.cmbFilters.Location = New System.Drawing.Point(24, 320)
        Me.cmbFilters.Name = "cmbFilters"
        Me.cmbFilters.Size = New System.Drawing.Size(144, 21)
        Me.cmbFilters.TabIndex = 7
        '
        'ControlCollectionEditorDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(408, 350)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbFilters)
        Me.Controls.Add(Me.chkFilter)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSelectAll)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnDeSelect)
        Me.Controls.Add(Me.btnDeSelectAll)
        Me.Controls.Add(Me.lblAvailable)
        Me.Controls.Add(Me.lbAvailable)
        Me.Controls.Add(Me.lbSelected)
        Me.Controls.Add(Me.lblSelected)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ControlCollectionEditorDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Multiselect - Name Editor"
        Me.ResumeLayout(False)

    End Sub

End Class

End Namespace

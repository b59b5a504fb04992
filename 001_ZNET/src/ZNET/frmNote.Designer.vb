Namespace ZNET
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNote
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta per Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mai nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNote))
        Me.btnAnnulla = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.lblDataOra = New System.Windows.Forms.Label
        Me.lblCodice = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.dtData = New System.Windows.Forms.DateTimePicker
        Me.dtOra = New System.Windows.Forms.DateTimePicker
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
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
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Name = "btnOK"
        '
        'lblDataOra
        '
        resources.ApplyResources(Me.lblDataOra, "lblDataOra")
        Me.lblDataOra.Name = "lblDataOra"
        '
        'lblCodice
        '
        resources.ApplyResources(Me.lblCodice, "lblCodice")
        Me.lblCodice.Name = "lblCodice"
        '
        'lblDescription
        '
        resources.ApplyResources(Me.lblDescription, "lblDescription")
        Me.lblDescription.Name = "lblDescription"
        '
        'dtData
        '
        resources.ApplyResources(Me.dtData, "dtData")
        Me.dtData.MaxDate = New Date(2100, 1, 1, 0, 0, 0, 0)
        Me.dtData.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtData.Name = "dtData"
        '
        'dtOra
        '
        resources.ApplyResources(Me.dtOra, "dtOra")
        Me.dtOra.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtOra.MaxDate = New Date(2100, 1, 1, 0, 0, 0, 0)
        Me.dtOra.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.dtOra.Name = "dtOra"
        Me.dtOra.ShowUpDown = True
        '
        'txtCode
        '
        resources.ApplyResources(Me.txtCode, "txtCode")
        Me.txtCode.Name = "txtCode"
        '
        'txtDescription
        '
        resources.ApplyResources(Me.txtDescription, "txtDescription")
        Me.txtDescription.Name = "txtDescription"
        '
        'frmNote
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.dtOra)
        Me.Controls.Add(Me.dtData)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblCodice)
        Me.Controls.Add(Me.lblDataOra)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNote"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblDataOra As System.Windows.Forms.Label
    Friend WithEvents lblCodice As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents dtData As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtOra As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox

End Class
End Namespace

Namespace Finestre
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlLogFormat
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlLogFormat))
        Me.gb = New System.Windows.Forms.GroupBox()
        Me.lblSeparatoreData = New System.Windows.Forms.Label()
        Me.lblFormatoData = New System.Windows.Forms.Label()
        Me.cmbSeparatoreData = New System.Windows.Forms.ComboBox()
        Me.cmbFormatoData = New System.Windows.Forms.ComboBox()
        Me.lblGruppoIndex = New Landador.Controlli.LabelEx()
        Me.gb.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb
        '
        resources.ApplyResources(Me.gb, "gb")
        Me.gb.Controls.Add(Me.lblSeparatoreData)
        Me.gb.Controls.Add(Me.lblFormatoData)
        Me.gb.Controls.Add(Me.cmbSeparatoreData)
        Me.gb.Controls.Add(Me.cmbFormatoData)
        Me.gb.Name = "gb"
        Me.gb.TabStop = False
        '
        'lblSeparatoreData
        '
        resources.ApplyResources(Me.lblSeparatoreData, "lblSeparatoreData")
        Me.lblSeparatoreData.Name = "lblSeparatoreData"
        '
        'lblFormatoData
        '
        resources.ApplyResources(Me.lblFormatoData, "lblFormatoData")
        Me.lblFormatoData.Name = "lblFormatoData"
        '
        'cmbSeparatoreData
        '
        resources.ApplyResources(Me.cmbSeparatoreData, "cmbSeparatoreData")
        Me.cmbSeparatoreData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSeparatoreData.FormattingEnabled = True
        Me.cmbSeparatoreData.Name = "cmbSeparatoreData"
        '
        'cmbFormatoData
        '
        resources.ApplyResources(Me.cmbFormatoData, "cmbFormatoData")
        Me.cmbFormatoData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormatoData.FormattingEnabled = True
        Me.cmbFormatoData.Name = "cmbFormatoData"
        '
        'lblGruppoIndex
        '
        resources.ApplyResources(Me.lblGruppoIndex, "lblGruppoIndex")
        Me.lblGruppoIndex.Name = "lblGruppoIndex"
        '
        'ctlLogFormat
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblGruppoIndex)
        Me.Controls.Add(Me.gb)
        Me.Name = "ctlLogFormat"
        Me.gb.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gb As System.Windows.Forms.GroupBox
    Friend WithEvents lblGruppoIndex As Landador.Controlli.LabelEx
    Friend WithEvents cmbSeparatoreData As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFormatoData As System.Windows.Forms.ComboBox
    Friend WithEvents lblSeparatoreData As System.Windows.Forms.Label
    Friend WithEvents lblFormatoData As System.Windows.Forms.Label

End Class
End Namespace

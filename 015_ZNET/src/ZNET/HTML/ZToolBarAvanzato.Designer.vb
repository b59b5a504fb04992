Namespace ZNET.HTML
Partial Friend Class ZToolBarAvanzato
    Inherits System.Windows.Forms.UserControl
    Friend WithEvents btnVarPanel As System.Windows.Forms.Button
    Friend WithEvents btnLblPanel As System.Windows.Forms.Button
    Friend WithEvents btnBar As System.Windows.Forms.Button
    Friend WithEvents btnGraphTrend As System.Windows.Forms.Button
    Friend WithEvents btnToggle As System.Windows.Forms.Button
    Friend WithEvents btnMultiImage As System.Windows.Forms.Button
    Friend WithEvents btnLed As System.Windows.Forms.Button

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZToolBarAvanzato))
        Me.btnVarPanel = New System.Windows.Forms.Button
        Me.btnLblPanel = New System.Windows.Forms.Button
        Me.btnBar = New System.Windows.Forms.Button
        Me.btnGraphTrend = New System.Windows.Forms.Button
        Me.btnLed = New System.Windows.Forms.Button
        Me.btnToggle = New System.Windows.Forms.Button
        Me.btnMultiImage = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnVarPanel
        '
        resources.ApplyResources(Me.btnVarPanel, "btnVarPanel")
        Me.btnVarPanel.Name = "btnVarPanel"
        '
        'btnLblPanel
        '
        resources.ApplyResources(Me.btnLblPanel, "btnLblPanel")
        Me.btnLblPanel.Name = "btnLblPanel"
        '
        'btnBar
        '
        resources.ApplyResources(Me.btnBar, "btnBar")
        Me.btnBar.Name = "btnBar"
        '
        'btnGraphTrend
        '
        resources.ApplyResources(Me.btnGraphTrend, "btnGraphTrend")
        Me.btnGraphTrend.Name = "btnGraphTrend"
        '
        'btnLed
        '
        resources.ApplyResources(Me.btnLed, "btnLed")
        Me.btnLed.Name = "btnLed"
        '
        'btnToggle
        '
        resources.ApplyResources(Me.btnToggle, "btnToggle")
        Me.btnToggle.Name = "btnToggle"
        '
        'btnMultiImage
        '
        resources.ApplyResources(Me.btnMultiImage, "btnMultiImage")
        Me.btnMultiImage.Name = "btnMultiImage"
        '
        'ZToolBarAvanzato
        '
        Me.Controls.Add(Me.btnMultiImage)
        Me.Controls.Add(Me.btnToggle)
        Me.Controls.Add(Me.btnLed)
        Me.Controls.Add(Me.btnGraphTrend)
        Me.Controls.Add(Me.btnBar)
        Me.Controls.Add(Me.btnVarPanel)
        Me.Controls.Add(Me.btnLblPanel)
        Me.Name = "ZToolBarAvanzato"
        resources.ApplyResources(Me, "$this")
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace

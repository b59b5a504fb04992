' A status window that tells its owner, through the parameterless Completed event, when its button
' is clicked; it closes nothing itself, so subscribers decide what happens next.
Namespace Background
Partial Friend NotInheritable Class frmStatus
    Inherits System.Windows.Forms.Form

    Public Delegate Sub CompletedHandler()

    Public Event Completed As CompletedHandler

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        RaiseEvent Completed()
    End Sub

End Class
End Namespace

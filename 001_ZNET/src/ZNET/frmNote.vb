
' Dialog for adding or editing a note. The parameterless constructor opens it for a new note, and
' the row constructor opens it to edit an existing row. On load it fills the fields from the
' current time or from the row. OK is enabled only while the description is not empty. OK sends
' the combined timestamp to Progetto.AddNota or UpdateNota.
Namespace ZNET
Public Class frmNote
    Private Sub frmLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconDataRecorder

        If mNuova Then
            Me.dtData.Value = Now
            Me.dtOra.Value = Now
        Else
            Me.dtData.Value = Me.mRow.TimeStamp
            Me.dtOra.Value = Me.mRow.TimeStamp
            ' A null code leaves the text box at its designer value.
            If Not Me.mRow.IsCodeNull Then Me.txtCode.Text = Me.mRow.Code
            Me.txtDescription.Text = Me.mRow.Description
        End If
        Me.txtDescription.Select()
        enableOK()
    End Sub

    Public Sub New(ByVal row As dsDR.NotesRow)
        ' The chained constructor runs the field initializers, which set mNuova to True, so it
        ' must be cleared after this call.
        Me.New()
        Me.mRow = row
        Me.mNuova = False
    End Sub

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

    Private mRow As dsDR.NotesRow = Nothing
    Private mNuova As Boolean = True

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        enableOK()
    End Sub

    Private Sub enableOK()
        Me.btnOK.Enabled = Me.txtDescription.Text.Length > 0
    End Sub

    Private Function getTimestamp() As Date
        ' Takes the date from dtData and the time from dtOra, so milliseconds are dropped.
        Return New Date(Me.dtData.Value.Year, Me.dtData.Value.Month, Me.dtData.Value.Day, _
                        Me.dtOra.Value.Hour, Me.dtOra.Value.Minute, Me.dtOra.Value.Second)
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Me.mNuova Then
            Progetto.AddNota(getTimestamp, Me.txtDescription.Text, Me.txtCode.Text)
        Else
            Progetto.UpdateNota(Me.mRow.ID, getTimestamp, Me.txtDescription.Text, Me.txtCode.Text)
        End If

    End Sub

End Class
End Namespace

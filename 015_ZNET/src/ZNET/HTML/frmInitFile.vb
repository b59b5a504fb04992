' Lets the user choose a file, copies it into the project's HTML folder and keeps only its bare
' name as the result read through File. The label shows the name passed to the constructor, then
' the last name copied.
Imports System.IO

Namespace ZNET.HTML
Public Class frmInitFile

    Private mFile As String

    Sub New(ByVal file As String)
        InitializeComponent()
        mFile = file
        lblFile.Text = file
    End Sub

    Public Property File() As String
        Get
            File = mFile
        End Get
        Set(ByVal Value As String)
            mFile = Value
        End Set
    End Property

    Private Sub btnSfoglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSfoglia.Click
        If ofd.ShowDialog = DialogResult.OK Then
            mFile = Path.GetFileName(ofd.FileName)
            ' The copy is skipped when the chosen file already is the target in the HTML folder,
            ' because the delete below would otherwise remove the source itself.
            If (Not String.Equals(ofd.FileName, Path.GetFullPath(Progetto.Cartella & "HTML\" & mFile), StringComparison.OrdinalIgnoreCase)) Then
                ' Removing an existing target first lets File.Copy, called without overwrite,
                ' succeed instead of throwing.
                If IO.File.Exists(Progetto.Cartella & "HTML\" & mFile) Then IO.File.Delete(Progetto.Cartella & "HTML\" & mFile)
                IO.File.Copy(ofd.FileName, Progetto.Cartella & "HTML\" & mFile)
                lblFile.Text = mFile
            End If
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
End Namespace

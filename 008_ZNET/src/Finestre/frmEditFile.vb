' Lets the user edit a text file in a modal dialog and save it back to the same path.
Imports System.Windows.Forms

Namespace Finestre
Public Class frmEditFile
    Private mStrFile As String = String.Empty

    Public Sub New()

        ' Chiamata richiesta dalla finestra di progettazione
        Me.InitializeComponent()

    End Sub

    ''' <summary>
    ''' Loads the file as plain text before showing the dialog; if loading throws, it returns Cancel
    ''' without showing anything.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal strFile As String) As DialogResult
        mStrFile = strFile
        Try
            txtFile.LoadFile(mStrFile, RichTextBoxStreamType.PlainText)
            Return MyBase.ShowDialog()
        Catch ex As Exception
            Return DialogResult.Cancel
        End Try
    End Function

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Overwrites the file loaded by ShowDialog; setting DialogResult then closes the modal
        ' form.
        txtFile.SaveFile(mStrFile, RichTextBoxStreamType.PlainText)
        DialogResult = DialogResult.OK
    End Sub
End Class
End Namespace

Namespace Finestre
Public Class frmSplash

    Public Sub New(ByVal image As Image)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Try
            pb.Image = image
        Catch ex As Exception

        End Try


    End Sub

    Public Sub New(ByVal image As Image, ByVal size As Size)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Size = size
        Try
            pb.Image = image
        Catch ex As Exception

        End Try

    End Sub


    
    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' The form has no border or control box, so clicking the image is how the user closes the
    ''' splash.
    ''' </summary>
    Private Sub pb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb.Click
        Me.Close()
    End Sub
End Class
End Namespace

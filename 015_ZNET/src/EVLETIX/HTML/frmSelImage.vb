' Lets the user choose or clear an image, with the public field immagine holding the result. On
' opening it holds the name passed in, resolved inside the project's Images folder. After browsing
' it holds the chosen file's full path, and after removal it holds an empty string. Closing always
' returns OK, so the caller reads immagine afterwards.
Namespace EVLETIX.HTML
Friend Class frmSelImage
    Inherits System.Windows.Forms.Form

    Public immagine As String = ""

    Public Sub New(ByVal img As String)
        MyBase.New()

        'Richiesto da Progettazione Windows Form.
        InitializeComponent()


        immagine = img
        If img.Length > 0 Then
            ' A name passed in is treated as relative to the project's Images folder, so "a.png"
            ' loads from Cartella\Images\a.png.
            pb.ImageLocation = IO.Path.Combine(modMain.Progetto.Cartella, "Images", img)
        End If



    End Sub
    Private Sub btnRimuovi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRimuovi.Click
        pb.Image = Nothing
        immagine = ""
    End Sub

    Private Sub btnApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApri.Click
        If fd.ShowDialog = Windows.Forms.DialogResult.OK Then
            pb.ImageLocation = fd.FileName
            ' This stores an absolute path, not the relative form given to the constructor.
            immagine = fd.FileName
        End If
    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        ' OK is returned even when nothing changed.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmSelImage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconWebEditor
    End Sub
End Class
End Namespace

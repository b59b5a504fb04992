Namespace Finestre

    ''' <summary>
    ''' Finestra di avvio senza bordi che mostra un'immagine al centro dello schermo; un clic
    ''' sull'immagine la chiude. È la stessa finestra di ZNET.Finestre.frmSplash, senza il
    ''' legame con l'applicazione ZNET, così la possono usare tutti i programmi.
    ''' </summary>
    Public Class frmSplash
        Inherits Form

        Friend WithEvents pb As PictureBox

        ''' <summary>Splash di 600 x 400 con l'immagine data.</summary>
        Public Sub New(ByVal image As Image)
            Me.New(image, New Size(600, 400))
        End Sub

        ''' <summary>Splash della dimensione data con l'immagine data.</summary>
        Public Sub New(ByVal image As Image, ByVal size As Size)
            pb = New PictureBox With {
                .BorderStyle = BorderStyle.FixedSingle,
                .Dock = DockStyle.Fill,
                .SizeMode = PictureBoxSizeMode.StretchImage,
                .Name = "pb",
                .Image = image}
            Me.SuspendLayout()
            Me.Controls.Add(pb)
            Me.ClientSize = size
            Me.ControlBox = False
            Me.FormBorderStyle = FormBorderStyle.None
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "frmSplash"
            Me.ShowInTaskbar = False
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.ResumeLayout(False)
        End Sub

        Private Sub pb_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pb.Click
            Me.Close()
        End Sub

    End Class

End Namespace

Namespace Controlli

    Partial Class InfiniteProgress

        Private mBlockImage As System.Windows.Forms.ImageList
        Private components As System.ComponentModel.IContainer

        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InfiniteProgress))
            Me.mBlockImage = New System.Windows.Forms.ImageList(Me.components)
            Me.SuspendLayout()
            '
            'mBlockImage
            '
            Me.mBlockImage.ImageStream = CType(resources.GetObject("mBlockImage.ImageStream"), System.Windows.Forms.ImageListStreamer)
            Me.mBlockImage.TransparentColor = System.Drawing.Color.Transparent
            Me.mBlockImage.Images.SetKeyName(0, "block.jpg")
            Me.ResumeLayout(False)

        End Sub

    End Class

End Namespace

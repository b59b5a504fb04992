' Hosts a picture box showing a jImage model object, loading the bitmap from the project's Images
' folder when the model names a file. Moving or resizing the control copies its bounds back into
' the model and sets Modificato on the parent frmHTMLMain. RefreshCtl reloads the file and, unlike
' the constructor, sizes the model and control to the bitmap.
Namespace ZNET.HTML
Friend Class ctlImage

    Public Sub New(ByRef o As jImage)
        InitializeComponent()

        mJObject = o
        ' An empty Image name leaves pb with no picture. A name with no matching file makes the
        ' Bitmap constructor throw, because nothing checks for the file first.
        If o.Image.Length > 0 Then
            pb.Image = New Bitmap(IO.Path.Combine(Progetto.Cartella, "Images", o.Image))
        End If
        With mJObject
            Me.Location = New Point(.Left, .Top)
            Me.Size = New Size(.Width, .Height)
            ' Here pb takes the model's stored size, not the bitmap's.
            pb.Size = New Size(.Width, .Height)
        End With
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        Dim o As ObjectBase
        ' Resize can fire before the constructor assigns mJObject, so nothing is written back
        ' until the model exists.
        If Not mJObject Is Nothing Then
            o = mJObject
            o.Left = Me.Left
            o.Top = Me.Top
            o.Height = Me.Height
            o.Width = Me.Width

            pb.Size = New Size(Me.Width, Me.Height)
            If Not Me.ParentForm Is Nothing Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If

        End If
    End Sub

    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
        MyBase.OnLocationChanged(e)
        If Not mJObject Is Nothing Then
            Dim o As ObjectBase
            o = mJObject
            o.Left = Me.Left
            o.Top = Me.Top
            If Not Me.ParentForm Is Nothing Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
        End If
    End Sub

    Friend Overrides Sub RefreshCtl()
        MyBase.RefreshCtl()
        ' The old bitmap is disposed only after pb holds its replacement, so pb never shows a
        ' disposed image.
        Dim oldImage As Image = pb.Image
        If CType(mJObject, jImage).Image.Length > 0 Then
            pb.Image = New Bitmap(IO.Path.Combine(Progetto.Cartella, "Images", CType(mJObject, jImage).Image))
            ' The model takes the bitmap's size. A 200x80 file makes the model, the control and pb
            ' all 200x80, replacing any size set by dragging.
            mJObject.Width = pb.Image.Width
            mJObject.Height = pb.Image.Height
            Me.Size = pb.Image.Size()
            pb.Size = New Size(pb.Image.Width, pb.Image.Height)
        Else
            pb.Image = Nothing
        End If
        If Not oldImage Is Nothing Then
            oldImage.Dispose()
        End If
    End Sub


End Class
End Namespace

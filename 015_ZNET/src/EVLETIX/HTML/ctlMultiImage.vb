' Shows one image from a multi-image object in the picture box `pb` and keeps that object's
' position and size in step with the control. The constructor and `RefreshCtl` both look for the
' image flagged as default and load it from the project's Images folder. If none is flagged, they
' fall back to the first image. The resize and move handlers write the control's geometry back
' into the object and mark the parent `frmHTMLMain` as modified. `SelezioneVariabili` opens
' `frmSelMultiImages` and, on OK, swaps in the edited object and redraws through `RefreshCtl`.
Namespace EVLETIX.HTML
Friend Class ctlMultiImage
    Inherits ctlBase

    Public Sub New(ByRef o As jMultiImage)
        InitializeComponent()
        mJObject = o
        ' With an empty image list no image is loaded, but the control still takes its geometry
        ' from the object below.
        If o.Images.Count > 0 Then
            Dim ok As Boolean = False
            ' Only the first image flagged as default is tried: `Exit For` leaves the loop whether
            ' or not its file loaded.
            For i As Integer = 0 To CType(mJObject, jMultiImage).Images.Count - 1
                If CType(mJObject, jMultiImage).Images(i).IsDefault Then
                    Try
                        pb.Image = New Bitmap(IO.Path.Combine(modMain.Progetto.Cartella, "Images", CType(mJObject, jMultiImage).Images(i).Immagine))
                        ok = True
                    Catch ex As Exception
                        ok = False
                    End Try
                    Exit For
                End If
            Next
            ' `ok` is still False here when no image is flagged as default or the default file
            ' failed to load, so the first image in the list is tried instead.
            If Not ok Then
                Try
                    pb.Image = New Bitmap(IO.Path.Combine(modMain.Progetto.Cartella, "Images", o.Images(0).Immagine))
                Catch ex As Exception
                    pb.Image = Nothing
                    ok = True
                End Try
            End If
        End If
        ' The picture box gets the same width and height as the object, so the image area fills
        ' the whole control.
        With Me.mJObject
            Me.Location = New System.Drawing.Point(.Left, .Top)
            Me.Size = New System.Drawing.Size(.Width, .Height)
            Me.pb.Size = New System.Drawing.Size(.Width, .Height)
        End With

    End Sub
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        If Not mJObject Is Nothing Then
            With Me.mJObject
                .Left = Me.Left
                .Top = Me.Top
                .Height = Me.Height
                .Width = Me.Width
            End With

            Me.pb.Size = New System.Drawing.Size(Me.Width, Me.Height)
            If Not Me.ParentForm Is Nothing Then
                DirectCast(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
        End If
    End Sub
    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
        MyBase.OnLocationChanged(e)
        If Not mJObject Is Nothing Then
            With Me.mJObject
                .Left = Me.Left
                .Top = Me.Top
            End With

            If Not Me.ParentForm Is Nothing Then
                DirectCast(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
        End If
    End Sub
    Friend Overrides Sub RefreshCtl()
        MyBase.RefreshCtl()


        With CType(mJObject, jMultiImage)
            If .Images.Count > 0 Then
                Dim ok As Boolean = False
                For i As Integer = 0 To .Images.Count - 1
                    If .Images(i).IsDefault Then
                        Try
                            pb.Image = New Bitmap(IO.Path.Combine(modMain.Progetto.Cartella, "Images", .Images(i).Immagine))
                            ok = True
                        Catch ex As Exception
                            ok = False
                        End Try
                        Exit For
                    End If
                Next
                ' This fallback runs only when no default image loaded and the first image has a
                ' file name. Unlike the constructor, the load is not inside a Try.
                If Not (ok OrElse String.IsNullOrEmpty(CType(mJObject, jMultiImage).Images(0).Immagine)) Then
                    pb.Image = New Bitmap(IO.Path.Combine(modMain.Progetto.Cartella, "Images", CType(mJObject, jMultiImage).Images(0).Immagine))
                End If
                ' The control is resized from the object, which runs `OnResize` and writes the
                ' same values back to it.
                Me.Width = mJObject.Width
                Me.Height = mJObject.Height
            Else
                ' An object with no images clears the picture box's load path.
                pb.ImageLocation = String.Empty
            End If
            pb.Invalidate()
            If Not Me.Parent Is Nothing Then
                ' The page's overlay redraws its selection so the handles follow the control's new
                ' bounds.
                CType(Me.Parent, ctlPagina).Overlay.RefreshSelection()
            End If

        End With
    End Sub
    Friend Overrides Sub SelezioneVariabili()
        ' `Variabile` is created before the dialog opens, so the dialog always receives an object
        ' with one.
        If CType(mJObject, jMultiImage).Variabile Is Nothing Then
            CType(mJObject, jMultiImage).Variabile = New Variabile
        End If
        Dim frmMImages As New frmSelMultiImages(CType(mJObject, jMultiImage), False)
        If frmMImages.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The dialog's `Impostazioni` replaces the object this control edits, and `RefreshCtl`
            ' then loads its images and size.
            Me.mJObject = frmMImages.Impostazioni
            Me.RefreshCtl()
            If Not Me.ParentForm Is Nothing Then
                DirectCast(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
        End If
    End Sub
End Class
End Namespace

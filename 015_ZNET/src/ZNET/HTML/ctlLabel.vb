' Shows a jLabel's text, font and colour in lbl, with position and size taken from the model.
' Resizing or moving copies the control's bounds back into the model and sets Modificato on the
' parent frmHTMLMain. RefreshCtl reapplies text, font and colour but leaves the bounds alone.
Namespace ZNET.HTML
Friend Class ctlLabel

    Public Sub New(ByRef o As jLabel)
        InitializeComponent()
        mJObject = o
        lbl.Text = o.Label
        lbl.Font = CType(mJObject, jLabel).LabelFont
        lbl.ForeColor = CType(mJObject, jLabel).FontColor
        Me.Size = New Size(o.Width, o.Height)
        Me.Location = New Point(o.Left, o.Top)
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        Dim o As ObjectBase
        If Not mJObject Is Nothing Then
            o = mJObject
            ' Only width and height are copied here. Position is handled by OnLocationChanged.
            o.Height = Me.Height
            o.Width = Me.Width

            If Not Me.ParentForm Is Nothing Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If

        End If
    End Sub

    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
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
        lbl.Text = CType(mJObject, jLabel).Label
        lbl.Font = CType(mJObject, jLabel).LabelFont
        lbl.ForeColor = CType(mJObject, jLabel).FontColor

    End Sub

End Class
End Namespace

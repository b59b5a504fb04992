Namespace ZNET.HTML
''' <summary>
''' Design-time face of the ACPM simulator applet (jACPMsimulator): a framed box with the applet's
''' name. Moving or resizing it writes the position and size back into the page object.
''' </summary>
Friend Class ctlACPM
    Inherits ctlBase

    Public Sub New(ByVal o As jACPMsimulator)
        MyBase.New()
        Me.BorderStyle = BorderStyle.FixedSingle
        Me.BackColor = Color.WhiteSmoke
        mJObject = o
        Me.Location = New Point(o.Left, o.Top)
        Me.Size = New Size(o.Width, o.Height)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        TextRenderer.DrawText(e.Graphics, "ACPM simulator", Me.Font, Me.ClientRectangle, Color.DimGray, _
            TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub

    ''' <summary>The simulator takes no variable: nothing to check.</summary>
    Protected Overrides Function ControllaVariabili() As Boolean
        Return False
    End Function

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        If Not mJObject Is Nothing Then
            mJObject.Width = Me.Width
            mJObject.Height = Me.Height
            If Not Me.ParentForm Is Nothing Then CType(Me.ParentForm, frmHTMLMain).Modificato = True
        End If
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
        MyBase.OnLocationChanged(e)
        If Not mJObject Is Nothing Then
            mJObject.Left = Me.Left
            mJObject.Top = Me.Top
            If Not Me.ParentForm Is Nothing Then CType(Me.ParentForm, frmHTMLMain).Modificato = True
        End If
    End Sub

End Class
End Namespace

' Draws a jLed as an ellipse filled with the model's OFF_Color and outlined in black, inset 5
' pixels from each edge. Moving or resizing mirrors the bounds into the model and sets Modificato
' on the parent frmHTMLMain. A move also calls RefreshCtl once child controls exist.
' SelezioneVariabili attaches a Variabile through frmVar1 and keeps it only when the dialog
' returns OK.
Imports System.ComponentModel


Namespace ZNET.HTML
Friend Class ctlLed

    Public Sub New(ByRef o As jLed)
        InitializeComponent()

        mJObject = o
        With CType(mJObject, jLed)
            Me.Location = New Point(.Left, .Top)
            Me.Size = New Size(.Width, .Height)
        End With
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        Dim o As ObjectBase
        If Not mJObject Is Nothing Then
            o = mJObject
            ' Only the size is mirrored. Unlike a move, a resize does not call RefreshCtl.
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

            ' RefreshCtl is skipped while the control has no child controls, matching the
            ' first-call guard in ctlLabelPanel.
            If Me.Controls.Count <> 0 Then
                'invoco il refresh del controllo
                RefreshCtl()
            End If

        End If
    End Sub

    Friend Overrides Sub RefreshCtl()
        MyBase.RefreshCtl()
    End Sub

#Region "Variabili"
    Friend Overrides Sub SelezioneVariabili()

        Dim dlg As frmVar1
        Dim tmp As Variabile
        ' With no Variabile yet, a new one goes to the dialog, so the model stays Nothing on
        ' cancel.
        If CType(mJObject, jLed).Variabile Is Nothing Then
            tmp = New Variabile
        Else
            tmp = CType(mJObject, jLed).Variabile
        End If


        dlg = New frmVar1(tmp, tipoApplet.Led)
        dlg.Text = "Editor Variabile"

        If dlg.ShowDialog() = DialogResult.OK Then
            CType(mJObject, jLed).Variabile = dlg.Variabile
            If Not Me.ParentForm Is Nothing Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
        End If
        dlg.Dispose()

    End Sub

#End Region
    Private Sub ctlLed_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The whole LED is redrawn from the model on every paint.
        drawEllipse(e.Graphics)
    End Sub


    Private Sub drawEllipse(ByVal gr As Graphics)
        Dim ss As SolidBrush = New SolidBrush(CType(Me.JObject, jLed).OFF_Color)
        ' For an 80x40 control the ellipse box starts at 5,5 and is 70x30, leaving a 5-pixel
        ' margin. That margin holds the 2-pixel outline, which is centred on the edge.
        gr.FillEllipse(ss, 5, 5, Me.Width - 10, Me.Height - 10)
        ' A new brush and pen are created on each paint, so both are disposed before the method
        ' returns.
        ss.Dispose()
        Dim ff As Pen = New Pen(Color.Black, 2)
        gr.DrawEllipse(ff, 5, 5, Me.Width - 10, Me.Height - 10)
        ff.Dispose()
    End Sub


End Class
End Namespace

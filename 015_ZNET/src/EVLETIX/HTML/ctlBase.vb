' Base class for the design-surface controls. It holds the object each control edits and, at run
' time, draws a red border when that object's variable fails the name check. Subclasses override
' RefreshCtl, SelezioneVariabili, DisegnaBordo and ControllaVariabili.
Namespace EVLETIX.HTML
Friend Class ctlBase
    Inherits System.Windows.Forms.UserControl

    Friend mJObject As ObjectBase
    Private mContenitore As System.Windows.Forms.Control

    Friend Overridable Sub RefreshCtl()
        ' mJObject must be set before this runs, because the object's bounds are read from it
        ' directly.
        Me.Size = New Size(mJObject.Width, mJObject.Height)
        Me.Location = New Point(mJObject.Left, mJObject.Top)
    End Sub
    Public ReadOnly Property JObject() As ObjectBase
        Get
            Return mJObject
        End Get
    End Property

    Friend Property Contenitore() As System.Windows.Forms.Control
        Get
            Return mContenitore
        End Get
        Set(ByVal Value As System.Windows.Forms.Control)
            mContenitore = Value
        End Set
    End Property

    Friend Overridable Sub SelezioneVariabili()
        'Richiama l'edito delle variabili
    End Sub


    Private Sub ctlBase_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        ' ControllaVariabili returns True for an error, and the base DisegnaBordo draws the red
        ' border only in that case.
        If Not (DesignMode) Then Call DisegnaBordo(ControllaVariabili())

    End Sub
    Protected Overridable Sub DisegnaBordo(ByVal errore As Boolean)
        If errore Then
            Using g As Graphics = Me.CreateGraphics
                g.DrawRectangle(Pens.Red, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
        End If
    End Sub

    Protected Overridable Function ControllaVariabili() As Boolean
        'Controlla se il nome esiste...
        Return (Not (CheckNameExists(mJObject.Variabile)))
    End Function

End Class
End Namespace

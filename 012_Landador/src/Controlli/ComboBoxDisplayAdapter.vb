' Wraps a ComboBoxDisplay so other code can use it through IDropDownDisplayAdapter without knowing
' the concrete control. Each property reads or writes the matching property of the wrapped
' control. The control's DropDownAppearanceChanged event is raised again from the adapter. The
' wrapped control is fixed in the constructor and never replaced, so every member works against
' the same instance.
Imports System.Drawing
Imports System.Drawing.Design
Imports System.Windows.Forms
Imports System.Windows.Forms.Design
Imports System.ComponentModel
Imports System.ComponentModel.Design

Imports Landador.Controlli.Drawing

Namespace Controlli

    Public NotInheritable Class ComboBoxDisplayAdapter
        Implements IDropDownDisplayAdapter

        Public Sub New(ByVal display As ComboBoxDisplay)
            ' Rejecting Nothing here lets every property and the event handler dereference
            ' DisplayControl without their own null checks.
            If display Is Nothing Then
                Throw New ArgumentNullException("display")
            End If
            DisplayControl = display
        End Sub

        ''' <summary>
        ''' WithEvents is what lets the Handles clause below subscribe to this control's
        ''' DropDownAppearanceChanged as soon as the constructor assigns it.
        ''' </summary>
        Private WithEvents DisplayControl As ComboBoxDisplay

        Public ReadOnly Property Adaptee() As System.Windows.Forms.Control Implements IDropDownDisplayAdapter.Adaptee
            Get
                Return DisplayControl
            End Get
        End Property

        Public Property Color() As System.Drawing.Color Implements IDropDownDisplayAdapter.Color
            Get
                Return DisplayControl.Color
            End Get
            Set(ByVal Value As System.Drawing.Color)
                DisplayControl.Color = Value
            End Set
        End Property

        Public Event DropDownAppearanceChanged As EventHandler Implements IDropDownDisplayAdapter.DropDownAppearanceChanged

        Public Property HasDropDownAppearance() As Boolean Implements IDropDownDisplayAdapter.HasDropDownAppearance
            Get
                Return DisplayControl.HasDropDownAppearance
            End Get
            Set(ByVal Value As Boolean)
                DisplayControl.HasDropDownAppearance = Value
            End Set
        End Property

        Public Property Text() As String Implements IDropDownDisplayAdapter.Text
            Get
                Return DisplayControl.Text
            End Get
            Set(ByVal Value As String)
                DisplayControl.Text = Value
            End Set
        End Property

        Private Sub HandleDropDownAppearanceChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DisplayControl.DropDownAppearanceChanged
            ' Listeners see the adapter as sender rather than the inner control. The original
            ' event args are passed through unchanged.
            RaiseEvent DropDownAppearanceChanged(Me, e)
        End Sub

    End Class

End Namespace

' Holds the style, colour and thickness of a gradient 3D border for the control given to the
' constructor. Each setter invalidates that control so the change is repainted. The converter and
' the empty ToString show it in the property grid as an expandable row with no summary text.
Option Strict On
Option Explicit On 
Namespace Controlli
<System.ComponentModel.TypeConverterAttribute(GetType(System.ComponentModel.ExpandableObjectConverter))> _
    Public Class Gradient3DBorder

    Private _Control As System.Windows.Forms.Control
    Private _Style As Gradient3DBorderStyle
    Private _Width As Integer = 8
    Private _Color As System.Drawing.Color = System.Drawing.SystemColors.Control

    Friend Sub New(ByVal C As System.Windows.Forms.Control)
        _Control = C
    End Sub

    <System.ComponentModel.DefaultValue(GetType(Gradient3DBorderStyle), "None")> _
    <System.ComponentModel.Description("Imposta il tipo di bordo gradiente 3D.")> _
    Public Property Style() As Gradient3DBorderStyle
        Get
            Return _Style
        End Get
        Set(ByVal Value As Gradient3DBorderStyle)
            _Style = Value
            _Control.Invalidate()
        End Set
    End Property

    <System.ComponentModel.DefaultValue(GetType(System.Drawing.Color), "Control")> _
<System.ComponentModel.Description("Imposta il colore del bordo gradiente 3D.")> _
Public Property Color() As System.Drawing.Color
        Get
            Return _Color
        End Get
        Set(ByVal Value As System.Drawing.Color)
            _Color = Value
            _Control.Invalidate()
        End Set
    End Property

    <System.ComponentModel.DefaultValue(8)> _
    <System.ComponentModel.Description("Imposta lo spessore del bordo gradiente 3D.")> _
    Public Property Width() As Integer
        Get
            ValidateWidth()
            Return _Width
        End Get
        Set(ByVal Value As Integer)
            _Width = Value
            ValidateWidth()
            _Control.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Clamps the width to between 2 and half the control's shorter side. The lower bound is
    ''' applied last, so it wins on tiny controls: a 30x50 control allows at most 15, so 20 becomes
    ''' 15, while a 3x3 control allows 1, so any width becomes 2. The getter repeats this because
    ''' the control may have been resized since the width was set.
    ''' </summary>
    Private Sub ValidateWidth()

        'validate the Width (not greater than half of smallest side of control or less than 2)
        Dim Side As Integer = Math.Min(_Control.Width, _Control.Height) \ 2

        If _Width > Side Then _Width = Side
        If _Width < 2 Then _Width = 2

    End Sub

    Public Overrides Function ToString() As String
        Return String.Empty
    End Function
End Class
End Namespace

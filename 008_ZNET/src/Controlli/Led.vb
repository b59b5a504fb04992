' A user control that pairs a colored LED label with a caption label. Colore and ColoreRosso both
' write the LED label's back color, so whichever is set last wins, while Testo passes straight
' through to the caption. updateUI lays the two labels out side by side and runs whenever TestoSX
' changes or the control is resized.
Namespace Controlli
Public Class Led

    <System.ComponentModel.Localizable(True), System.ComponentModel.DefaultValue("")> _
    Public Property Testo() As String
        Get
            Return lblTesto.Text
        End Get
        Set(ByVal Value As String)
            lblTesto.Text = Value
        End Set
    End Property

    Dim mTestoSX As Boolean
    <System.ComponentModel.DefaultValue(False)> _
    Public Property TestoSX() As Boolean
        Get
            Return mTestoSX
        End Get
        Set(ByVal Value As Boolean)
            mTestoSX = Value
            updateUI()
        End Set
    End Property


    <System.ComponentModel.DefaultValue(GetType(System.Drawing.Color), "Control")> _
    Public Property Colore() As System.Drawing.Color
        Get
            Return lblLed.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)

            lblLed.BackColor = Value
        End Set
    End Property

    Public WriteOnly Property ColoreRosso() As Boolean
        Set(ByVal Value As Boolean)
            If Value Then
                lblLed.BackColor = Color.Red
            Else
                lblLed.BackColor = Color.FromKnownColor(KnownColor.Control)
            End If
        End Set
    End Property

    Public Sub New()
        ' in questo punto viene chiamata la procedura Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent

    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        updateUI()
    End Sub

    ''' <summary>
    ''' With TestoSX true the LED is pinned to the right edge and a right-aligned caption starts at
    ''' 0; otherwise the LED sits at 0 and a left-aligned caption starts at 17. The caption width is
    ''' always Width minus 20, so a control 100 pixels wide gets an 80-pixel caption.
    ''' </summary>
    Private Sub updateUI()
        If mTestoSX Then
            lblLed.Left = Me.Width - lblLed.Width
            lblTesto.Left = 0
            lblTesto.Width = Me.Width - 20
            lblTesto.TextAlign = ContentAlignment.MiddleRight
        Else
            lblLed.Left = 0
            lblTesto.Left = 17
            lblTesto.Width = Me.Width - 20
            lblTesto.TextAlign = ContentAlignment.MiddleLeft
        End If
    End Sub

End Class
End Namespace

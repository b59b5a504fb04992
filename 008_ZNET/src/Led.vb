' Shows a coloured indicator label beside a caption label. Testo and Colore pass straight through
' to those labels, and ColoreRosso switches the indicator between red and the system Control
' colour. UpdateUI lays out both labels from the control's current width, and runs whenever
' TestoSX is set or the control resizes.
Imports System.ComponentModel

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Public Class Led
    Inherits System.Windows.Forms.UserControl

    Private mTestoSX As Boolean

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    <DefaultValue(""), Localizable(True)> _
    Public Property Testo() As String
        Get
            Return Me.lblTesto.Text
        End Get
        Set(ByVal Value As String)
            Me.lblTesto.Text = Value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Property TestoSX() As Boolean
        Get
            Return Me.mTestoSX
        End Get
        Set(ByVal Value As Boolean)
            Me.mTestoSX = Value
            ' Lays out again at once, so switching sides takes effect without waiting for a
            ' resize.
            Me.UpdateUI()
        End Set
    End Property

    <DefaultValue(GetType(Color), "Control")> _
    Public Property Colore() As Color
        Get
            Return Me.lblLed.BackColor
        End Get
        Set(ByVal Value As Color)
            Me.lblLed.BackColor = Value
        End Set
    End Property

    Public WriteOnly Property ColoreRosso() As Boolean
        Set(ByVal Value As Boolean)
            If Value Then
                lblLed.BackColor = Color.Red
            Else
                ' Restores the same colour that Colore declares as its default.
                lblLed.BackColor = Color.FromKnownColor(KnownColor.Control)
            End If
        End Set
    End Property

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        ' A new width moves a right-hand indicator and resizes the caption, so the layout is
        ' redone here.
        Me.UpdateUI()
    End Sub

    Private Sub UpdateUI()
        If Me.mTestoSX Then
            ' Right-aligns the indicator: a width of 100 with a 15-wide indicator gives Left 85.
            lblLed.Left = Me.Width - lblLed.Width

            lblTesto.Left = 0
            lblTesto.Width = Me.Width - 20

            lblTesto.TextAlign = ContentAlignment.MiddleRight
        Else
            lblLed.Left = 0

            lblTesto.Left = 17
            ' The caption is 20 narrower than the control in both layouts.
            lblTesto.Width = Me.Width - 20

            lblTesto.TextAlign = ContentAlignment.MiddleLeft
        End If

    End Sub

End Class

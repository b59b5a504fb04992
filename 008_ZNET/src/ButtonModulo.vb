' Shows one module of a TWS as a clickable tile, made of an image from the application resources
' and a centred caption label. Setting RefModulo or TWS reruns updateUI to pick the image, width
' and caption visibility. Selezionato and the mouse handlers set the background through colora.
' Mouse releases, moves and drag events on the inner image panel and label become the tile's own
' DoppioClick and StartDrag events, or are passed to its base drag handlers, so a host only
' listens on the tile.
Imports ZNET.Risorse
Imports System.Drawing
Imports System.Timers


Partial Public Class ButtonModulo
    Inherits System.Windows.Forms.UserControl

#Region " Member "
    Private Const MargineImmagine As Integer = 0
    Private mTWS As TWS
    Private mModulo As Moduli.Modulo
    Private mSelezionato As Boolean
    Private WithEvents tmr As Timers.Timer
    Private countMouseMove As Integer
#End Region

#Region " Constructor "

    ''' <summary>
    ''' Both references are cleared before InitializeComponent. RefModulo is set only afterwards
    ''' because its setter calls updateUI, which uses mLabel and pnlImage created by the designer
    ''' code.
    ''' </summary>
    Public Sub New(ByVal m As Moduli.Modulo)
        MyBase.New()

        mTWS = Nothing
        mModulo = Nothing

        Me.SetStyle(ControlStyles.Selectable, True)
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Default width, replaced at once by updateUI with the image width plus 8.
        Me.Width = 54
        Me.RefModulo = m
        tmr = New Timer(1000)
        tmr.AutoReset = False
    End Sub
#End Region

#Region " Eventi "
    Public Shadows Event DoppioClick(ByVal sender As Object)
    Public Shadows Event StartDrag(ByVal sender As ButtonModulo)
#End Region

#Region " Proprieta' "
    Public Property TWS() As ZNET.TWS
        Get
            Return mTWS
        End Get
        Set(ByVal Value As ZNET.TWS)
            mTWS = Value
            updateUI()
        End Set
    End Property
    ''' <summary>
    ''' Hides the inherited Text so the caption is read from and written to the inner label.
    ''' </summary>
    Public Overloads Property Text() As String
        Get
            Return mLabel.Text
        End Get
        Set(ByVal Value As String)
            mLabel.Text = Value
        End Set
    End Property
    Public Property Selezionato() As Boolean
        Get
            Return mSelezionato
        End Get
        Set(ByVal Value As Boolean)
            mSelezionato = Value
            colora()
        End Set
    End Property
    Public Property RefModulo() As ZNET.Moduli.Modulo
        Get
            Return mModulo
        End Get
        Set(ByVal Value As ZNET.Moduli.Modulo)
            mModulo = Value
            updateUI()
        End Set
    End Property
#End Region

#Region " Metodi "
    Private Sub updateUI()
        Dim img As Image
        ' With no module the tile stands for the TWS itself and shows no caption. It uses the RTU
        ' image for RTU2 and RTU3 targets, and the CPU image otherwise or when TWS is Nothing.
        If mModulo Is Nothing Then
            mLabel.Visible = False
            If mTWS Is Nothing Then
                img = CType(AppRes.ResourceManager.GetObject("CPU"), Image)
            ElseIf mTWS.Target = TWS.TargetType.RTU2 OrElse mTWS.Target = TWS.TargetType.RTU3 Then
                img = CType(AppRes.ResourceManager.GetObject("RTU"), Image)
            Else
                img = CType(AppRes.ResourceManager.GetObject("CPU"), Image)
            End If
        Else
            ' The module set as its TWS's ModuloMaster is shown without a caption.
            If mModulo.TWS.ModuloMaster Is mModulo Then
                mLabel.Visible = False
            Else
                mLabel.Visible = True
            End If
            Select Case mModulo.Tipo
                Case Moduli.TipoModulo.ALARM, Moduli.TipoModulo.USER
                    img = CType(AppRes.ResourceManager.GetObject("USER"), Image)
                Case Moduli.TipoModulo.RISCALDIGITAL, Moduli.TipoModulo.IOMODULE
                    img = CType(AppRes.ResourceManager.GetObject("RTU_IO"), Image)
                Case Else
                    ' Other types map to a resource named from the absolute type value padded to
                    ' two digits, e.g. Tipo -3 gives "Modulo03".
                    img = CType(AppRes.ResourceManager.GetObject("Modulo" & Math.Abs(mModulo.Tipo).ToString("00")), Image)
            End Select
        End If
        ' A 46 pixel image gives a 54 pixel tile. The label is then centred with integer division,
        ' e.g. width 54 and label 40 give Left 7.
        Me.Width = img.Width + 8
        Me.pnlImage.BackgroundImage = img
        mLabel.Left = (Me.Width - mLabel.Width) \ 2
    End Sub
    Private Sub ButtonModulo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles mLabel.MouseEnter, pnlImage.MouseEnter
        Me.BackColor = Color.FromArgb(22, 108, 203)
        Me.Select()

    End Sub
    Private Sub ButtonModulo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mLabel.MouseLeave, pnlImage.MouseLeave
        colora()
    End Sub
    Private Sub colora()
        If mSelezionato Then
            Me.BackColor = Color.Yellow
        Else
            Me.BackColor = Color.FromArgb(155, 197, 244)
        End If
    End Sub
    ''' <summary>
    ''' Any left-button release on the tile, image or label raises DoppioClick, so a single click is
    ''' enough.
    ''' </summary>
    Private Sub ButtonModulo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp, mLabel.MouseUp, pnlImage.MouseUp
        If e.Button = MouseButtons.Left Then
            RaiseEvent DoppioClick(Me)
        End If
        Me.Select()
    End Sub
    Private Sub ButtonModulo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, mLabel.MouseDown, pnlImage.MouseDown
        Me.Select()
        countMouseMove = 0
    End Sub
    ''' <summary>
    ''' Only the image and label report moves. StartDrag fires once per press, on the fifth move
    ''' with the left button held, since MouseDown resets the counter and later moves go past 5.
    ''' </summary>
    Private Sub ButtonModulo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mLabel.MouseMove, pnlImage.MouseMove
        If e.Button = MouseButtons.Left Then
            countMouseMove += 1
            If countMouseMove = 5 Then
                RaiseEvent StartDrag(Me)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Drag events landing on the child controls are passed to the UserControl's own handlers, so
    ''' subscribers of the tile see them too.
    ''' </summary>
    Private Sub ButtonDragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlImage.DragOver, mLabel.DragOver
        MyBase.OnDragOver(e)
    End Sub

    Private Sub ButtonDragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlImage.DragDrop, mLabel.DragDrop
        MyBase.OnDragDrop(e)
    End Sub

    Private Sub tmr_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmr.Elapsed
        RaiseEvent StartDrag(Me)
    End Sub

#End Region

End Class

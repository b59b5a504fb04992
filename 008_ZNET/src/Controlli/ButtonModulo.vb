' Shows one module, or a target when no module is set, as an image panel with two labels. It
' colours itself by hover and selection, and reports clicks and drags through two events. Setting
' TWS or Modulo re-runs updateUI, which picks the image, the label text and the width. Setting
' Selezionato re-runs colora. MouseDown resets countMouseMove, and left-button moves raise it
' until StartDrag fires at the fifth move.
Imports ZNET.Moduli

Namespace Controlli
Public Class ButtonModulo
    Inherits UserControl

    Public Event DoppioClick(ByVal sender As Object)
    Public Event StartDrag(ByVal sender As ButtonModulo)

    Private mTWS As TWS = Nothing
    Private mModulo As Modulo = Nothing
    Private mSelezionato As Boolean
    Private WithEvents tmr As Timers.Timer
    ''' <summary>
    ''' Left-button moves on the child controls since the last MouseDown; StartDrag fires when this
    ''' reaches 5.
    ''' </summary>
    Private countMouseMove As Integer

    Public Sub New(ByVal m As Modulo)
        MyBase.New()

        Me.SetStyle(ControlStyles.Selectable, True)

        InitializeComponent()

        ' Starting width only; updateUI, reached through the Modulo setter below, replaces it with
        ' the image width plus 8.
        Me.Width = 54

        ' Assigned through the property after InitializeComponent, so updateUI finds mLabel,
        ' lblUserName and pnlImage already created.
        Me.Modulo = m

        tmr = New Timers.Timer(1000)
        ' With AutoReset off, each start of the 1000 ms timer gives at most one Elapsed, and so
        ' one StartDrag.
        tmr.AutoReset = False

    End Sub

    ''' <summary>
    ''' Get or set the TWS into control
    ''' </summary>
    ''' <value>TWS object</value>
    Public Property TWS() As TWS
        Get
            Return mTWS
        End Get
        Set(ByVal Value As TWS)
            mTWS = Value
            ' Refresh needed because, when no module is set, lblUserName shows this object's
            ' TargetToString.
            updateUI()
        End Set
    End Property

    ''' <summary>
    ''' Get or set the ButtonModulo's text
    ''' </summary>
    ''' <value>String</value>
    Shadows Property Text() As String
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

    ''' <summary>
    ''' Module related to this instance, if this is a module button
    ''' </summary>
    ''' <value>Modulo instance</value>
    Public Property Modulo() As Modulo
        Get
            Return mModulo
        End Get
        Set(ByVal Value As Modulo)
            mModulo = Value
            updateUI()
        End Set
    End Property



    '<Summary>
    'aggiorna l'interfaccia
    'Set:
    '   label
    '   colore
    'effettua controlli sul type e target per visualizzare
    'solo informazioni utili
    '</Summary>
    Private Sub updateUI()
        Dim newWidth As Image
        ' Without a module, mLabel is hidden and lblUserName shows "CPU" when TWS is also Nothing.
        If mModulo Is Nothing Then
            mLabel.Visible = False

            If mTWS Is Nothing Then
                Me.lblUserName.Text = "CPU"
            Else
                Me.lblUserName.Text = mTWS.TargetToString
            End If
            newWidth = ZNET.Risorse.AppRes.ModuloDratefen
        Else
            ' mLabel stays hidden for RTU modules.
            mLabel.Visible = Not (mModulo.IsRTU)
            ' User PLC and PC modules get the ModuloUser image; every other type gets
            ' ModuloDratefen; all of them show NomeTipo.
            If mModulo.Tipo = TipoModulo.keyPLC_User OrElse mModulo.Tipo = Moduli.TipoModulo.keyPC Then
                Me.lblUserName.Text = mModulo.NomeTipo

                newWidth = ZNET.Risorse.AppRes.ModuloUser
            Else
                Me.lblUserName.Text = mModulo.NomeTipo
                newWidth = ZNET.Risorse.AppRes.ModuloDratefen
            End If
        End If

        ' Width determinized by linked Image
        Me.Width = newWidth.Width + 8

        pnlImage.BackgroundImage = newWidth

        ' Centres mLabel with integer division; for a control 62 wide and a label 40 wide, Left
        ' becomes 11.
        mLabel.Left = (Me.Width - mLabel.Width) \ 2
    End Sub

    'ReadOnly Solid color (rgb: 22,108,203)
    Private Sub ButtonModulo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUserName.MouseEnter, mLabel.MouseEnter, pnlImage.MouseEnter
        ' The hover colour stays until MouseLeave calls colora, which restores yellow for a
        ' selected control or the light blue otherwise.
        Me.BackColor = Color.FromArgb(22, 108, 203)

        ' This focus works because New enabled ControlStyles.Selectable.
        Me.Select()
    End Sub

    'ReadOnly Solid color (rgb: 155,197,244)
    Private Sub ButtonModulo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUserName.MouseLeave, mLabel.MouseLeave, pnlImage.MouseLeave
        colora()
    End Sub

    Private Sub colora()
        ' Selection takes precedence over the normal light-blue background.
        If mSelezionato Then
            Me.BackColor = Color.Yellow
        Else
            Me.BackColor = Color.FromArgb(155, 197, 244)
        End If
    End Sub

    ''' <summary>
    ''' Every left-button release on the control or a child raises DoppioClick, after a single click
    ''' as well as a double one.
    ''' </summary>
    Private Sub ButtonModulo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, lblUserName.MouseUp, mLabel.MouseUp, pnlImage.MouseUp

        ' raise event
        If e.Button = MouseButtons.Left Then RaiseEvent DoppioClick(Me)

        ' select mee
        Me.Select()
    End Sub

    Private Sub ButtonModulo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, lblUserName.MouseDown, mLabel.MouseDown, pnlImage.MouseDown
        Me.Select()

        ' Pre-Drag event inizialization
        countMouseMove = 0
    End Sub


    ''' <summary>
    ''' The comparison is equality, so StartDrag fires once per press at the fifth move, and not
    ''' again until MouseDown resets the count.
    ''' </summary>
    Private Sub ButtonModulo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlImage.MouseMove, mLabel.MouseMove, lblUserName.MouseMove
        If e.Button = MouseButtons.Left Then

            ' dragger activation
            countMouseMove += 1

            If countMouseMove = 5 Then RaiseEvent StartDrag(Me)
        End If

    End Sub

    Private Sub ButtonDragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles mLabel.DragOver, pnlImage.DragOver, lblUserName.DragOver
        ' Passes children's drag events on to the control's own handlers, so a drop over any child
        ' reaches the control.
        MyBase.OnDragOver(e)
    End Sub

    Private Sub ButtonDragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles mLabel.DragDrop, pnlImage.DragDrop, lblUserName.DragDrop
        MyBase.OnDragDrop(e)
    End Sub

    ''' <summary>
    ''' Raised from the timer's Elapsed, the second place StartDrag comes from besides the fifth
    ''' mouse move.
    ''' </summary>
    Private Sub tmr_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles tmr.Elapsed
        ' drag start
        RaiseEvent StartDrag(Me)
    End Sub

End Class
End Namespace

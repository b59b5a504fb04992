' Shows the live value of one Channel together with its name and unit, plus alarm labels when the
' channel has alarms enabled. Assigning Canale sets up the fixed labels and the layout. The tmr
' timer then polls the channel on each tick, writing the value text and colouring the alarm labels
' green or red. Load connects every direct child's MouseUp and DoubleClick events to this control.
' MouseUp saves a screen point, and a double-click opens frmEditProperties at that point.
Imports ZNET.DataRec

Namespace ZNET
Public Class NumericalDisplay

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private mCanale As Channel
    ''' <summary>
    ''' Setting the channel only prepares the labels and layout. The value itself appears on the
    ''' next timer tick.
    ''' </summary>
    Public Property Canale() As Channel
        Get
            Return mCanale
        End Get

        Set(ByVal Value As Channel)
            mCanale = Value

            ' The alarm panel is hidden first, so Nothing or a channel without alarms leaves it
            ' hidden.
            pnlAllarmi.Visible = False

            If mCanale Is Nothing Then
                lblNome.Text = ""
                lblUdm.Text = ""
            Else

                lblNome.Text = mCanale.ChannelRow.Name


                ' The unit name is read through UdMRow only when IDUdM holds a value, which avoids
                ' following a null key.
                If mCanale.ChannelRow.IsIDUdMNull = True Then
                    lblUdm.Text = ""
                Else
                    lblUdm.Text = mCanale.ChannelRow.UdMRow.Name
                End If

                If mCanale.ChannelRow.AlarmEnabled = True Then
                    pnlAllarmi.Visible = True
                    lblHighHigh.Visible = True

                    ' A digital channel keeps only the HH label, left blank, as a single alarm
                    ' lamp.
                    If mCanale.IsDigital Then
                        lblHigh.Visible = False
                        lblLow.Visible = False
                        lblLowLow.Visible = False
                        lblHighHigh.Text = String.Empty
                    Else
                        lblHigh.Visible = True
                        lblLow.Visible = True
                        lblLowLow.Visible = True
                        lblHighHigh.Text = "HH"
                    End If

                    ' The value label becomes 27 pixels narrower (236 down to 209) to make room
                    ' for the alarm panel.
                    lblValore.Width = 209
                Else
                    lblValore.Width = 236
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Polls the channel on each tick. An invalid reading shows ????, a digital value shows ON or
    ''' OFF, and an analog value shows ScaledValue with Decimals places; for example, 12.3456 with
    ''' Decimals set to 2 shows 12.35.
    ''' </summary>
    Private Sub tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr.Tick
        Dim GREEN, RED As Color
        GREEN = Color.LightGreen
        RED = Color.Red

        If mCanale Is Nothing Then Return

        Try
            If mCanale.Valido Then
                If mCanale.IsDigital Then
                    If CBool(mCanale.Value) Then
                        lblValore.Text = "ON"
                    Else
                        lblValore.Text = "OFF"

                    End If
                Else
                    lblValore.Text = FormatNumber(mCanale.ScaledValue, mCanale.Decimals)
                End If
            Else
                lblValore.Text = "????"
            End If


            ' Colours are updated only when alarms are enabled, which matches the panel that
            ' Canale made visible.
            If mCanale.ChannelRow.AlarmEnabled = False Then Return


            ' For a digital channel, AlarmState drives the HH lamp alone.
            If mCanale.IsDigital Then
                If mCanale.AlarmState Then
                    lblHighHigh.BackColor = RED
                Else
                    lblHighHigh.BackColor = GREEN
                End If
            Else
                ' HighHigh turns both HH and H red, and LowLow turns both L and LL red. An
                ' AlarmType not listed here leaves the colours as they were.
                Select Case mCanale.AlarmType
                    Case AlarmTypes.HighHigh
                        lblHighHigh.BackColor = RED
                        lblHigh.BackColor = RED
                        lblLow.BackColor = GREEN
                        lblLowLow.BackColor = GREEN

                    Case AlarmTypes.High
                        lblHighHigh.BackColor = GREEN
                        lblHigh.BackColor = RED
                        lblLow.BackColor = GREEN
                        lblLowLow.BackColor = GREEN

                    Case AlarmTypes.Low
                        lblHighHigh.BackColor = GREEN
                        lblHigh.BackColor = GREEN
                        lblLow.BackColor = RED
                        lblLowLow.BackColor = GREEN

                    Case AlarmTypes.LowLow
                        lblHighHigh.BackColor = GREEN
                        lblHigh.BackColor = GREEN
                        lblLow.BackColor = RED
                        lblLowLow.BackColor = RED

                    Case AlarmTypes.None
                        lblHighHigh.BackColor = GREEN
                        lblHigh.BackColor = GREEN
                        lblLow.BackColor = GREEN
                        lblLowLow.BackColor = GREEN
                End Select

            End If
        Catch err As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Keeps the control exactly the size of lblRett, so any other size snaps back to that label's
    ''' dimensions.
    ''' </summary>
    Private Sub NumericalDisplay_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Width = lblRett.Width
        Me.Height = lblRett.Height
    End Sub

    ''' <summary>
    ''' Opens the editor only for channels whose DataType is not eDIGIT, and raises TextChanged when
    ''' the form closes with OK. The form is disposed explicitly because a form shown with
    ''' ShowDialog is not disposed when it closes.
    ''' </summary>
    Private Sub DoppioClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If mCanale Is Nothing Then Return

        If mCanale.DataType <> Modbus.TipoDiDati.eDIGIT Then
            Dim frmEdit As New frmEditProperties(mCanale)
            ' Moves the form left so it ends 5 pixels inside the right screen edge. For example,
            ' with a 1920 screen, a 400 form and p.X of 1700, the sum exceeds 1920, so p.X becomes
            ' 1515.
            If p.X + frmEdit.Width > My.Computer.Screen.Bounds.Width Then
                p.X = My.Computer.Screen.Bounds.Width - frmEdit.Width - 5
            End If
            frmEdit.Location = p
            If (frmEdit.ShowDialog = System.Windows.Forms.DialogResult.OK) Then
                Me.OnTextChanged(EventArgs.Empty)
            End If
            frmEdit.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Written by MouseUp and read by DoppioClick. If no MouseUp has happened yet, p stays at
    ''' (0,0).
    ''' </summary>
    Private p As Point
    Private Sub NumericalDisplay_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' This point is 5 pixels below the control's bottom-left corner, in screen coordinates.
        p = Me.PointToScreen(New Point(0, Me.Height + 5))
    End Sub

    ''' <summary>
    ''' Handlers are attached to each child because mouse events on a child are not raised by its
    ''' parent. Only direct members of Controls are connected, not controls nested inside them.
    ''' </summary>
    Private Sub NumericalDisplay_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ctrl As Control
        For Each ctrl In Controls
            AddHandler ctrl.MouseUp, AddressOf Me.NumericalDisplay_MouseUp
            AddHandler ctrl.DoubleClick, AddressOf Me.DoppioClick
        Next
    End Sub
End Class
End Namespace

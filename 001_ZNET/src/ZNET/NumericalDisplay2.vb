' A user control that shows one channel's name, unit and live value on a colored panel, refreshed
' by a timer. Assigning Canale fills the name and unit labels and the color once, and each tick
' rewrites only the value label. A mouse-up on a child control stores a screen point, and a later
' double-click opens the property editor at that point.
Namespace ZNET

Public Class NumericalDisplay2

    Private mCanale As Channel

    Public Property Canale() As Channel
        Get
            Return mCanale
        End Get
        Set(ByVal Value As Channel)
            mCanale = Value
            ' With no channel, both labels are cleared, but the value label keeps its last text
            ' because the tick handler returns early.
            If mCanale Is Nothing Then
                lblNome.Text = ""
                lblUdm.Text = ""
                ' MyBase.BackColor reads the base control's own color, not lblRett's, because the
                ' override below redirects Me.BackColor.
                Me.BackColor = MyBase.BackColor
            Else
                lblNome.Text = mCanale.ChannelRow.Name
                Me.BackColor = mCanale.PenColor
                ' A null unit id means there is no unit row, so the label stays empty instead of
                ' reading UdMRow.
                If mCanale.ChannelRow.IsIDUdMNull() Then
                    lblUdm.Text = ""
                Else
                    lblUdm.Text = mCanale.ChannelRow.UdMRow.Name
                End If
            End If
        End Set
    End Property

    Private Sub tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr.Tick
        If mCanale Is Nothing Then Return
        Try
            ' An invalid channel shows question marks; any exception is swallowed, leaving the
            ' previous text.
            If mCanale.Valido Then
                Select Case mCanale.DataType
                    Case Modbus.TipoDiDati.eDIGIT
                        If mCanale.Value Then
                            lblValore.Text = "ON"
                        Else
                            lblValore.Text = "OFF"
                        End If
                    Case Else
                        ' Example: a scaled value of 3.14159 with Decimals set to 2 shows as 3.14.
                        lblValore.Text = FormatNumber(mCanale.ScaledValue, mCanale.Decimals)
                End Select
            Else
                lblValore.Text = "????"
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub NumericalDisplay_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The control always takes lblRett's size, so any outside resize is overridden.
        Me.Width = Me.lblRett.Width
        Me.Height = Me.lblRett.Height
    End Sub

    Private Sub DoppioClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Using frm As New frmEditProperties(mCanale)
        ' Moves the dialog left so its right edge stays 5 pixels inside the screen width.
        If p.X + frm.Width > My.Computer.Screen.Bounds.Width Then
            p.X = My.Computer.Screen.Bounds.Width - frm.Width - 5
        End If
        frm.Location = p
        If frm.ShowDialog = DialogResult.OK Then
            Me.BackColor = mCanale.PenColor
            Me.OnTextChanged(EventArgs.Empty)
        End If
        End Using
    End Sub

    Private p As Point
    Private Sub NumericalDisplay_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Five pixels below the bottom-left corner, used as the dialog position in DoppioClick.
        p = Me.PointToScreen(New Point(0, Me.Height + 5))
    End Sub

    Private Sub NumericalDisplay_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Only direct children get these handlers, so the control's own surface is not hooked.
        For Each c As Control In Controls
            AddHandler c.MouseUp, AddressOf NumericalDisplay_MouseUp
            AddHandler c.DoubleClick, AddressOf DoppioClick
        Next
    End Sub

    Public Overrides Property BackColor() As System.Drawing.Color
        Get
            Return lblRett.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            lblRett.BackColor = Value
        End Set
    End Property

End Class

End Namespace

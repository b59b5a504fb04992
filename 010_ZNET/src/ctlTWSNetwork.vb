' Binds a TWS object's network settings to this control's fields and back again. TwsToCtl stores
' the TWS, fills the fields and decides once whether the tunnel and DNS groups apply. CtlToTws
' later writes the fields into that same stored object, so it must run after TwsToCtl. Every field
' change runs modificato, which marks invalid text boxes, enables or clears the dependent check
' boxes, recomputes IsValid and raises the control's TextChanged for the host.
Imports Landador
Imports Landador.Utils.ControlUtils
Imports Landador.RegularExpressions
Imports ZNET.Config
Imports ZNET.HardwareConst

Public Class ctlTWSNetwork

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

#Region " Public Methods "

    Private mTWS As TWS
    Private mIsValid As Boolean
    ''' <summary>
    ''' Attached to this control; it shows an error mark beside each invalid regex text box.
    ''' </summary>
    Private EP As New ErrorProvider(Me)

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        mCtlProtocol = GetControlList(Of ctlTunnelProtocol)(gbProtocols, CtlTunnelProtocol0)
    End Sub

    Public Sub TwsToCtl(ByVal tws As TWS)
        ' The reference kept here is the object CtlToTws writes into; before this call mTWS is
        ' Nothing and CtlToTws would fail.
        mTWS = tws
        With mTWS
            If .IsCodesys Then
                lblPortaIsaGrafCodesys.Text = "Codesys"
            Else
                lblPortaIsaGrafCodesys.Text = "IsaGraf"
            End If
            Me.txtIndirizzoTCP.Text = .IndirizzoTCP
            SetNumericUpDownValue(Me.txtPortHTTP, .PortHTTP)
            SetNumericUpDownValue(Me.txtPortFTP, .PortFTP)
            SetNumericUpDownValue(Me.txtPortIsaGraf, .PortIsaGraf)
            Me.txtTimeoutTCP.Text = .TimeoutTCP.ToString

            'TUNNEL
            mIsTunnel = .IsTWS0x OrElse .IsRTU1
            If mIsTunnel Then
                txtTunnelName.Text = .TunnelName
                txtTunnelAddress.Text = .TunnelAddress
                SetNumericUpDownValue(txtTunnelPort, .TunnelPort)
                SetNumericUpDownValue(txtTimeoutWaitingPing, .TunnelTimeoutWaitingPing)
                chkTunnelEnable.Checked = .TunnelEnabled
                ' Indexes 0 to 9, so both the protocol control list and TunnelProtocols need at
                ' least ten entries.
                For index As Integer = 0 To 9
                    mCtlProtocol.Item(index).TwsToCtl(mTWS.TunnelProtocols(index))
                Next

                txtDNS1.Text = .TunnelDNS1
                chkDNS1.Checked = .TunnelDNS1Enabled

                txtDNS2.Text = .TunnelDNS2
                chkDNS2.Checked = .TunnelDNS2Enabled
            Else
                ' For other device types, CtlToTws leaves the tunnel and DNS values of the TWS
                ' untouched, also after the TWS took a target that has them.
                gbTunnel.Visible = False
                gbDNS.Visible = False
            End If

        End With
    End Sub

    Public Sub CtlToTws()
        With mTWS

            .IndirizzoTCP = Me.txtIndirizzoTCP.Text
            .PortHTTP = Decimal.ToInt32(txtPortHTTP.Value)
            .PortFTP = Decimal.ToInt32(txtPortFTP.Value)
            .PortIsaGraf = Decimal.ToInt32(txtPortIsaGraf.Value)
            ' Integer.Parse throws on text that is not a whole number; IsValid covers
            ' txtTimeoutTCP, so it is the value to check before calling.
            .TimeoutTCP = Integer.Parse(txtTimeoutTCP.Text)

            'TUNNEL
            If mIsTunnel Then

                .TunnelName = txtTunnelName.Text
                .TunnelAddress = txtTunnelAddress.Text
                ' Decimal.ToInt32 drops any fraction, so 8080.0 becomes 8080.
                .TunnelPort = Decimal.ToInt32(txtTunnelPort.Value)
                .TunnelTimeoutWaitingPing = Decimal.ToInt32(txtTimeoutWaitingPing.Value)
                .TunnelEnabled = chkTunnelEnable.Checked

                For index As Integer = 0 To 9
                    ' Called with no argument, matching the TwsToCtl loop index by index.
                    mCtlProtocol.Item(index).CtlToTws()
                Next

                .TunnelDNS1Enabled = chkDNS1.Checked
                .TunnelDNS1 = Me.txtDNS1.Text

                .TunnelDNS2Enabled = chkDNS2.Checked
                .TunnelDNS2 = Me.txtDNS2.Text
            End If

        End With
    End Sub

#End Region

    ''' <summary>
    ''' Stays False until modificato has run at least once.
    ''' </summary>
    Public ReadOnly Property IsValid() As Boolean
        Get
            Return mIsValid
        End Get
    End Property

    Private mCtlProtocol As List(Of ctlTunnelProtocol)
    ''' <summary>TwsToCtl filled the tunnel and DNS rows: CtlToTws writes them back only then.</summary>
    Private mIsTunnel As Boolean
    Private mTunnelEnabled As Boolean

    Private Sub modificato(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    chkTunnelEnable.CheckedChanged, txtIndirizzoTCP.TextChanged, txtDNS1.TextChanged, _
    txtDNS2.TextChanged, txtTimeoutTCP.TextChanged, txtTunnelAddress.TextChanged, _
    txtTunnelName.TextChanged, txtTunnelPort.ValueChanged, chkDNS1.CheckedChanged, chkDNS2.CheckedChanged, _
    txtTimeoutWaitingPing.ValueChanged, txtPortFTP.ValueChanged, txtPortHTTP.ValueChanged, txtPortIsaGraf.ValueChanged, _
    CtlTunnelProtocol0.TextChanged, CtlTunnelProtocol1.TextChanged, CtlTunnelProtocol2.TextChanged, _
    CtlTunnelProtocol3.TextChanged, CtlTunnelProtocol4.TextChanged, CtlTunnelProtocol5.TextChanged, _
    CtlTunnelProtocol6.TextChanged, CtlTunnelProtocol7.TextChanged, CtlTunnelProtocol8.TextChanged, _
    CtlTunnelProtocol9.TextChanged

        ' Only regex text boxes get an error mark; an empty message clears a mark set earlier.
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim txtsender As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
            If txtsender.IsValid Then
                EP.SetError(txtsender, String.Empty)
            Else
                EP.SetError(txtsender, txtsender.GetErrorMessage)
            End If
        End If

        ' Unchecking here raises CheckedChanged, which re-enters this handler once; the second
        ' pass finds the same state and changes nothing.
        Me.chkTunnelEnable.Enabled = Me.txtTunnelAddress.IsValid AndAlso _
         Me.txtTunnelName.IsValid

        If Not chkTunnelEnable.Enabled Then
            chkTunnelEnable.Checked = False
        End If

        ' DNS1 is settled first because chkDNS2 depends on chkDNS1.Checked: an invalid DNS1
        ' unchecks it, which then disables and unchecks DNS2.
        Me.chkDNS1.Enabled = Me.txtDNS1.IsValid
        If Not chkDNS1.Enabled Then
            chkDNS1.Checked = False
        End If

        Me.chkDNS2.Enabled = Me.txtDNS2.IsValid AndAlso Me.chkDNS1.Checked
        If Not chkDNS2.Enabled Then
            chkDNS2.Checked = False
        End If

        ' When mIsTunnel is False, OrElse skips the protocol rows, but the tunnel and DNS text
        ' boxes still count toward the result.
        mIsValid = Me.txtIndirizzoTCP.IsValid AndAlso Me.txtTimeoutTCP.IsValid AndAlso _
        Me.txtTunnelAddress.IsValid AndAlso Me.txtTunnelName.IsValid AndAlso _
        Me.txtDNS1.IsValid AndAlso Me.txtDNS2.IsValid AndAlso _
        (Not mIsTunnel OrElse mCtlProtocol.TrueForAll(Function(p) p.txtName.IsValid AndAlso p.txtAddress.IsValid))

        ' Raises this control's own TextChanged, so the host can react to any edit and read
        ' IsValid again.
        Me.OnTextChanged(e)

    End Sub

End Class

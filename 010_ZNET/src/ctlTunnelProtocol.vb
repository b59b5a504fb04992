''' <summary>
''' Edits a TWS.TunnelProtocol through name, address, port and enable controls. TwsToCtl fills the
''' controls and keeps the object, and CtlToTws later writes the control values back into that same
''' object, so TwsToCtl must be called first. Every edit runs modificato, which updates the error
''' marks, IsValid and whether the enable box may be checked.
''' </summary>
Public Class ctlTunnelProtocol
    Private mTunnelProtocol As TWS.TunnelProtocol
    Private mIsValid As Boolean
    Private EP As New ErrorProvider(Me)

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub TwsToCtl(ByVal tunnelProtocol As TWS.TunnelProtocol)
        Dim prot As TWS.TunnelProtocol = tunnelProtocol
        mTunnelProtocol = prot

        txtName.Text = prot.Name
        txtAddress.Text = prot.Address

        Config.SetNumericUpDownValue(Me.txtPort, prot.Port)

        chkEnable.Checked = prot.Enabled

        prot = Nothing
    End Sub
    Public Sub CtlToTws()
        Dim prot As TWS.TunnelProtocol = mTunnelProtocol

        prot.Name = txtName.Text
        prot.Address = txtAddress.Text
        ' Decimal.ToUInt16 drops any fraction and throws OverflowException for values outside 0 to
        ' 65535.
        prot.Port = System.Decimal.ToUInt16(txtPort.Value)
        prot.Enabled = chkEnable.Checked

        prot = Nothing
    End Sub

    Public ReadOnly Property IsValid() As Boolean
        Get
            Return mIsValid
        End Get
    End Property

    Private Sub modificato(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnable.CheckedChanged, txtName.TextChanged, txtAddress.TextChanged, txtPort.ValueChanged
        Dim rxtBox As Landador.Controlli.RegExTextBox2

        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            rxtBox = CType(sender, Landador.Controlli.RegExTextBox2)
            If rxtBox.IsValid Then
                EP.SetError(rxtBox, String.Empty)
            Else
                EP.SetError(rxtBox, rxtBox.GetErrorMessage)
            End If
        End If

        ' Only the name and address boxes decide validity; the port and the check box do not.
        mIsValid = (txtAddress.IsValid AndAlso txtName.IsValid)

        ' Forcing Checked to False raises CheckedChanged and re-enters this handler, which finds
        ' the same state and leaves it unchanged.
        chkEnable.Enabled = (mIsValid AndAlso txtName.Text.Length > 0)
        If Not chkEnable.Enabled Then
            chkEnable.Checked = False
        End If

        ' Raises TextChanged so a containing form learns of any edit.
        Me.OnTextChanged(e)
    End Sub


End Class

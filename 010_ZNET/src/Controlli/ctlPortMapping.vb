' Edits one port-forwarding rule inside a WinForms user control. Init fills the protocol list,
' keeps a reference to the rule and shows its values through ToCtl. FromCtl writes the fields back
' into that same rule object, so Init must run before ToCtl or FromCtl is used. Each edit runs
' modificato, which updates the error markers and raises TextChanged. IsOK tells the host whether
' the current entries form an acceptable rule.
Namespace Controlli
Public Class ctlPortMapping
    Private mForwardingRule As ForwardingRule
    Private mTWS As TWS

    'Aggiunta dichiarazione dell'ErrorProvider
    Private mEP As New System.Windows.Forms.ErrorProvider(Me)

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub


    ''' <summary>
    ''' The item order must match the ForwardingRuleProtocol values, because ToCtl and FromCtl treat
    ''' the combo index and the enum value as the same number.
    ''' </summary>
    Public Sub Init(ByVal forwardingRule As ForwardingRule)
        If Not Me.DesignMode Then
            cmbProtocol.Items.Add("TCP/UDP")
            cmbProtocol.Items.Add("TCP")
            cmbProtocol.Items.Add("UDP")
        End If
        mForwardingRule = forwardingRule

        ToCtl()
    End Sub

    Public Sub ToCtl()
        With mForwardingRule

            cmbProtocol.SelectedIndex = .Protocol

            ' A port of 0 is shown as an empty box, and FromCtl turns an empty box back into 0, so
            ' 0 survives a round trip unchanged.
            If .ExternalPort = 0 Then
                txtExternalPort.Text = String.Empty
            Else
                txtExternalPort.Text = .ExternalPort.ToString
            End If

            txtIndirizzoIpServer.Text = .ServerIpAddress

            If .InternalPort = 0 Then
                txtInternalPort.Text = String.Empty
            Else
                txtInternalPort.Text = .InternalPort.ToString
            End If
        End With
    End Sub

    Public Sub FromCtl()
        With mForwardingRule
            ' The selected combo index is cast straight to the enum, for example index 1 ("TCP")
            ' becomes enum value 1.
            .Protocol = CType(cmbProtocol.SelectedIndex, ForwardingRule.ForwardingRuleProtocol)

            If String.IsNullOrEmpty(txtExternalPort.Text) Then
                .ExternalPort = 0
            Else
                .ExternalPort = CUShort(txtExternalPort.Text)
            End If

            .ServerIpAddress = txtIndirizzoIpServer.Text

            If String.IsNullOrEmpty(txtInternalPort.Text) Then
                .InternalPort = 0
            Else
                .InternalPort = CUShort(txtInternalPort.Text)
            End If

        End With
    End Sub

    ''' <summary>
    ''' The handler first marks or clears the error on the sender's own text box. It then checks the
    ''' two port boxes as a pair.
    ''' </summary>
    Private Sub modificato(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtExternalPort.TextChanged, txtIndirizzoIpServer.TextChanged, txtInternalPort.TextChanged, cmbProtocol.SelectedIndexChanged

        'Modifica per gestire l'utilizzo dell'ErrorProvider.
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim oControl As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
            If oControl.IsValid Then
                mEP.SetError(oControl, String.Empty)
            Else
                mEP.SetError(oControl, oControl.GetErrorMessage)
            End If
        End If

        ' The pair check runs only when both ports pass their own validation. A port is then
        ' flagged when it is empty and the other port is filled, for example external "" with
        ' internal "80" marks the external box.
        If (txtExternalPort.IsValid AndAlso txtInternalPort.IsValid) Then
            If String.IsNullOrEmpty(txtExternalPort.Text) AndAlso Not String.IsNullOrEmpty(txtInternalPort.Text) Then
                mEP.SetError(txtExternalPort, txtExternalPort.GetErrorMessage)
            Else
                mEP.SetError(txtExternalPort, String.Empty)
            End If

            If Not String.IsNullOrEmpty(txtExternalPort.Text) AndAlso String.IsNullOrEmpty(txtInternalPort.Text) Then
                mEP.SetError(txtInternalPort, txtInternalPort.GetErrorMessage)
            Else
                mEP.SetError(txtInternalPort, String.Empty)
            End If
        End If

        OnTextChanged(e)
    End Sub

    Public ReadOnly Property IsOK() As Boolean
        Get
            ' Both ports must be valid, and they must be either both empty or both filled.
            Dim bOK As Boolean = (txtExternalPort.IsValid AndAlso _
                                      txtInternalPort.IsValid AndAlso _
                                      ((String.IsNullOrEmpty(txtExternalPort.Text) AndAlso String.IsNullOrEmpty(txtInternalPort.Text)) OrElse (Not String.IsNullOrEmpty(txtExternalPort.Text) AndAlso Not String.IsNullOrEmpty(txtInternalPort.Text))))

            ' A disabled control always reports OK, whatever its fields contain. An enabled
            ' control also needs a valid server address.
            If Abilita Then
                Return (bOK AndAlso txtIndirizzoIpServer.IsValid)
            Else
                Return True
            End If
        End Get
    End Property

    Public Property Title() As String
        Get
            Return gbMain.Text
        End Get
        Set(ByVal value As String)
            gbMain.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The getter reads only the combo box, while the setter enables or disables all four inputs
    ''' together.
    ''' </summary>
    Public Property Abilita() As Boolean
        Get
            Return cmbProtocol.Enabled
        End Get
        Set(ByVal value As Boolean)
            cmbProtocol.Enabled = value
            txtExternalPort.Enabled = value
            txtIndirizzoIpServer.Enabled = value
            txtInternalPort.Enabled = value
        End Set
    End Property
End Class
End Namespace

' Edits the dynamic DNS settings (type, host name, user, password) held in a TWS object's
' ParametriStraton. Init stores the TWS, sets up the boxes and combo, then loads the values with
' ToCtl, and FromCtl writes the edited values back. Change handlers flag invalid boxes through an
' ErrorProvider and pass each change on as this control's TextChanged, while IsOK reports overall
' validity. Text configuration lines can be applied either to the controls or directly to the
' parameters.
Imports Landador.Controlli

Namespace Controlli
Public Class ctlTWS4_DDNS

  Dim mTWS As TWS
  Dim mEP As New ErrorProvider(Me)

  ''' <summary>
  ''' Must run before ToCtl, FromCtl or ConfigToStraton, which all dereference mTWS.
  ''' </summary>
  Public Sub Init(tws As TWS)
    mTWS = tws

    StratonHelper.SetPasswordPattern(txtDDNS_User)
    StratonHelper.SetPasswordPattern(txtDDNS_Password)

    Landador.Utils.ControlUtils.SetDataSourceCombo(cmbDDNS_Type, Config.TabLingua.DdnsTypes)

    ToCtl()
  End Sub

  Public Sub ToCtl()
    Dim p As StratonProperties = mTWS.ParametriStraton
    cmbDDNS_Type.SelectedValue = CInt(p.DDNS_Type)
    txtDDNS_Hostname.Text = p.DDNS_Hostname
    txtDDNS_User.Text = p.DDNS_User
    txtDDNS_Password.Text = p.DDNS_Password

    p = Nothing
  End Sub

  Public Sub FromCtl()
    Dim p As StratonProperties = mTWS.ParametriStraton
    p.DDNS_Type = cmbDDNS_Type.SelectedValue
    p.DDNS_Hostname = txtDDNS_Hostname.Text
    p.DDNS_User = txtDDNS_User.Text
    p.DDNS_Password = txtDDNS_Password.Text
  End Sub

  Private Sub modificato(sender As Object, e As EventArgs) Handles txtDDNS_Hostname.TextChanged,
                                                                   txtDDNS_Password.TextChanged,
                                                                   txtDDNS_User.TextChanged,
                                                                   cmbDDNS_Type.SelectedIndexChanged
    ' A box change only refreshes that box's error mark. A combo change sets ZeroOrOne on all
    ' three boxes, True only when the first entry is selected.
    If TypeOf (sender) Is RegExTextBox2 Then
      Dim txt As RegExTextBox2 = sender
      If (txt.IsValid) Then
        mEP.SetError(txt, String.Empty)
      Else
        mEP.SetError(txt, txt.GetErrorMessage)
      End If
    Else
      txtDDNS_Hostname.ZeroOrOne = cmbDDNS_Type.SelectedIndex = 0
      txtDDNS_User.ZeroOrOne = txtDDNS_Hostname.ZeroOrOne
      txtDDNS_Password.ZeroOrOne = txtDDNS_Hostname.ZeroOrOne
    End If
    ' Raised for every handled change, so the container also sees combo changes as text changes.
    OnTextChanged(e)
  End Sub

  Public ReadOnly Property IsOK() As Boolean
    Get
      ' Before Init the control counts as valid.
      If mTWS Is Nothing Then Return True
      Return (txtDDNS_Hostname.IsValid AndAlso
              txtDDNS_User.IsValid AndAlso
              txtDDNS_Password.IsValid)
    End Get
  End Property

  Private Sub ctl_Load(sender As Object, e As EventArgs) Handles Me.Load

  End Sub

  Public Sub ConfigToFrm(righe As List(Of String))

    Dim i As Integer
    Dim riga As String

    For i = 0 To righe.Count - 1
      riga = righe.Item(i)

      Select Case i
        Case 1
          Dim ddns As Integer = 0
          If Integer.TryParse(riga, ddns) Then
            If ddns < 0 OrElse ddns > 3 Then
              ddns = 0
            End If
            cmbDDNS_Type.SelectedValue = ddns
          End If

        Case 2
          txtDDNS_Hostname.Text = riga

        Case 3
          txtDDNS_User.Text = riga

        Case 4
          txtDDNS_Password.Text = riga
      End Select
    Next

  End Sub

  ''' <summary>
  ''' Uses the same line layout as ConfigToFrm, but writes straight into the parameters without
  ''' touching the controls or running their validation.
  ''' </summary>
  Public Sub ConfigToStraton(righe As List(Of String))

    Dim i As Integer
    Dim riga As String

    For i = 0 To righe.Count - 1
      riga = righe.Item(i)

      Select Case i
        Case 1
          Dim ddns As Integer = 0
          If Integer.TryParse(riga, ddns) Then
            If ddns < 0 OrElse ddns > 3 Then
              ddns = 0
            End If
            mTWS.ParametriStraton.DDNS_Type = ddns
          End If

        Case 2
          mTWS.ParametriStraton.DDNS_Hostname = riga

        Case 3
          mTWS.ParametriStraton.DDNS_User = riga

        Case 4
          mTWS.ParametriStraton.DDNS_Password = riga
      End Select
    Next

  End Sub

End Class
End Namespace

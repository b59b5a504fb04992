' Edits the connection settings of a TWS object in a dialog. toFrm copies the address, TCP
' timeout, credentials and, for a MiniRTU, the HTTP port into the controls at load, and fromFrm
' writes them back. Text-change handlers show validation errors, set mModificato and enable OK and
' Apply, while toFrm and fromFrm clear that flag.
Imports Landador.Controlli
Imports Landador.McLog
Imports Landador.Extensions
Imports Landador.Utility

Namespace Finestre
Public Class frmParametriConn
    Private mTWS As TWS
    Private mLog As Log
    Private mEP As New ErrorProvider(Me)
    Private mModificato As Boolean

    Public Sub New(plc As TWS, logger As Log)
        InitializeComponent()
        mTWS = plc
        mLog = logger
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        toFrm()
    End Sub

    Private Sub toFrm()
        ' The combo lists the configured IP addresses as choices, then shows the device's current
        ' address as its text.
        cmbIndirizzo.Items.AddRange(Config.IndirizziIP.ToArray())
        With mTWS
            cmbIndirizzo.Text = .ConnIndirizzoTCP
            txtTimeoutTCP.SetValue(.TimeoutTCP)
            txtUser.Text = .ConnUser
            txtPassword.Text = .ConnPassword
            ' The security group caption gets a suffix by device type, and only a MiniRTU enables
            ' and fills the HTTP port field.
            If .IsTWS5 Then
                gbSicurezza.Text &= "Admin"
            ElseIf .IsMiniRTU Then
                gbSicurezza.Text &= "HTTP"
                txtCGIPort.Enabled = True
                txtCGIPort.SetValue(.ConnHttpPort)
            End If
        End With
        ' Filling the controls above raises TextChanged, which sets the flag, so it is reset here
        ' to start unmodified.
        mModificato = False
        btnApplica.Enabled = mModificato
    End Sub

    Private Sub fromFrm()
        With mTWS
            .ConnIndirizzoTCP = cmbIndirizzo.Text
            .TimeoutTCP = txtTimeoutTCP.IntegerValue
            .ConnUser = txtUser.Text
            .ConnPassword = txtPassword.Text
            If .IsMiniRTU Then .ConnHttpPort = txtCGIPort.IntegerValue
            mModificato = False
        End With
    End Sub

    Private Sub eventiValidazione_TextChanged(sender As Object, e As EventArgs) _
        Handles txtIndirizzo.TextChanged, _
                txtPassword.TextChanged, _
                txtUser.TextChanged, _
                txtTimeoutTCP.TextChanged, _
                txtCGIPort.TextChanged
        If TypeOf sender Is RegExTextBox2 Then
            Dim control = DirectCast(sender, RegExTextBox2)
            ' An empty field clears its error icon rather than showing the error message.
            If control.IsValid Or control.Text = String.Empty Then
                mEP.SetError(control, String.Empty)
            Else
                mEP.SetError(control, control.GetErrorMessage)
            End If
        End If
        mModificato = True
        ' Apply's state always follows OK.
        btnOK.Enabled = txtIndirizzo.IsValid AndAlso txtPassword.IsValid AndAlso txtUser.IsValid
        btnApplica.Enabled = btnOK.Enabled
    End Sub

    Private Sub cmbIndirizzo_TextChanged(sender As Object, e As EventArgs) Handles cmbIndirizzo.TextChanged
        ' Copying the combo text into txtIndirizzo runs its validation through the shared
        ' TextChanged handler.
        txtIndirizzo.Text = cmbIndirizzo.Text
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' OK writes back only after a change, while Apply always writes and then disables itself.
        If mModificato Then fromFrm()
    End Sub

    Private Sub btnApplica_Click(sender As Object, e As EventArgs) Handles btnApplica.Click
        fromFrm()
        btnApplica.Enabled = False
    End Sub
End Class
End Namespace

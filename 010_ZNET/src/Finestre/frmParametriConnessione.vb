' Shows a TWS object's connection parameters in a dialog and writes them back when the user
' confirms or applies. On load, toFrm fills the controls and clears the modified flag. Each edit
' raises a TextChanged handler that shows validation errors, sets the flag and enables OK and
' Apply. fromFrm copies every control value back to the object and clears the flag again.
Imports ZNET.UI
Imports Landador.Extensions

Namespace Finestre
Public Class frmParametriConnessione

    Private mTWS As ZNET.TWS
    Private mLog As Landador.McLog.Log
    ''' <summary>
    ''' Bound to this form; holds the per-control error messages set by eventiValidazione.
    ''' </summary>
    Private mEP As New System.Windows.Forms.ErrorProvider(Me)
    ''' <summary>
    ''' Set by any edit since the last load or write-back; OK writes back only while it is set.
    ''' </summary>
    Private mModificato As Boolean

#Region "Costruttori e Inizializzazione"
    ''' <summary>
    ''' Crea una nuova istanza della classe <see cref="frmParametriConnessione" />
    ''' </summary>
    ''' <param name="plc">Oggetto TWS per il quale impostare i parametri di connesssione</param>
    ''' <param name="logger">Oggetto log dell'applicazione</param>
    Public Sub New(plc As ZNET.TWS, logger As Landador.McLog.Log)
        InitializeComponent()
        mTWS = plc
        mLog = logger
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Icon = Res.CommonRes.IconZNET
        toFrm()
    End Sub
#End Region

#Region "Metodi di IO"

    ''' <summary>
    ''' Scrive i dati provenienti dai file di configurazione nella schermata di definizione 
    ''' dei parametri di connessione
    ''' </summary>
    Private Sub toFrm()
        ' Configured addresses are offered as suggestions, but the current address is set as free
        ' text, so it need not be among them.
        cmbIndirizzo.Items.AddRange(ZNET.Config.IndirizziIP.ToArray)

        With mTWS
            cmbIndirizzo.Text = .ConnIndirizzoTCP
            txtTimeoutTCP.SetValue(.TimeoutTCP)
            txtUser.Text = .ConnUser
            txtPassword.Text = .ConnPassword
            ' Only a MiniRTU enables and loads the CGI port field.
            If .IsTWS5 Then
                gbSicurezza.Text &= "Admin"
            ElseIf .IsMiniRTU Then
                gbSicurezza.Text &= "HTTP"
                txtCGIPort.Enabled = True
                txtCGIPort.SetValue(.ConnHttpPort)
            Else
                gbSicurezza.Text &= "FTP"
            End If
        End With
        ' Filling the controls above raises TextChanged, which sets the flag, so it is reset here
        ' to make the loaded form count as unmodified.
        mModificato = False
        btnApplica.Enabled = mModificato
    End Sub

    ''' <summary>
    ''' Scrive i dati provenienti dalla schermata di definizione parametri di connessione
    ''' </summary>
    Private Sub fromFrm()
        With mTWS
            .ConnIndirizzoTCP = cmbIndirizzo.Text
            .TimeoutTCP = Decimal.ToInt32(txtTimeoutTCP.Value)
            .ConnUser = txtUser.Text
            .ConnPassword = txtPassword.Text
            ' The port is written even while its field is disabled.
            .ConnHttpPort = Decimal.ToInt32(txtCGIPort.Value)
        End With
        mModificato = False
    End Sub

#End Region

#Region "Eventi Controlli"

    Private Sub eventiValidazione(sender As Object, e As System.EventArgs) Handles txtIndirizzo.TextChanged, txtUser.TextChanged, txtPassword.TextChanged, txtTimeoutTCP.TextChanged, txtCGIPort.TextChanged
        Dim txt As Landador.Controlli.RegExTextBox2
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            txt = CType(sender, Landador.Controlli.RegExTextBox2)
            ' Empty text clears the error icon, but button enabling below still uses IsValid
            ' alone.
            If txt.IsValid Or txt.Text = String.Empty Then
                mEP.SetError(txt, String.Empty)
            Else
                mEP.SetError(txt, txt.GetErrorMessage)
            End If
        End If
        mModificato = True
        ' Timeout and port validity do not gate the buttons.
        btnOK.Enabled = txtIndirizzo.IsValid AndAlso txtPassword.IsValid AndAlso txtUser.IsValid
        btnApplica.Enabled = btnOK.Enabled
    End Sub

    Private Sub cmbIndirizzo_TextChanged(sender As Object, e As System.EventArgs) Handles cmbIndirizzo.TextChanged
        ' Mirrors the address into the validating textbox so eventiValidazione checks it.
        txtIndirizzo.Text = cmbIndirizzo.Text
    End Sub
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        If mModificato Then
            fromFrm()
        End If
    End Sub

    Private Sub btnApplica_Click(sender As System.Object, e As System.EventArgs) Handles btnApplica.Click
        fromFrm()
        ' Apply stays off until the next edit.
        btnApplica.Enabled = False
    End Sub

#End Region

End Class
End Namespace

Imports Res.CommonRes
Imports Landador.Extensions.ControlExtensions
Imports Landador.McLog

Namespace Finestre
''' <summary>
''' Finestra per la gestione dei parametri di connessione in rete dello ZNET nelle versioni
''' a partire dalla 2.5.x.x.
''' </summary>
''' <remarks>La finestra è stata creata rendendo i controlli derivati libreria Landador.Controlli
''' lasciando quelli della libreria standard. I controlli derivati contengono tutti i controlli
''' necessari allo utilizzo della MessageList.</remarks>
Public Class frmParametriConn4

    Private mTWS As ZNET.TWS
    Private mLog As Landador.McLog.Log
    Private mEP As New ErrorProvider(Me)

    Private mModificato As Boolean

    Public Sub New(ByVal plc As TWS, ByVal logger As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        mTWS = plc
        mLog = logger

    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = IconZNET
        cmbFtpPrococol.Items.Add("FTP")
        cmbFtpPrococol.Items.Add("SFTP")
        cmbHttpProtocol.Items.Add("HTTP")
        cmbHttpProtocol.Items.Add("HTTPS")
        ' The protocol items must exist before toFrm sets SelectedIndex; an index outside 0..1
        ' throws.
        toFrm()

    End Sub


#Region "Caricamento, assegnazione e controllo validità campi"

    ''' <summary>
    ''' Scarica nella finestra i valori del contenitore dati
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub toFrm()

        cmbIndirizzo.Items.AddRange(ZNET.Config.IndirizziIP.ToArray)
        With mTWS
            cmbIndirizzo.Text = .ConnIndirizzoTCP
            txtTimeoutTCP.SetValue(.TimeoutTCP)
            ' Setting SelectedIndex raises SelectedIndexChanged, which overwrites the port with
            ' the protocol default. The stored port must therefore be applied after it, on the
            ' next line.
            cmbFtpPrococol.SelectedIndex = .ConnFtpProtocol
            txtFtpPort.SetValue(.ConnFtpPort)
            txtUser.Text = .ConnUser
            txtPassword.Text = .ConnPassword
            ' As with FTP, the stored HTTP port is set only after the protocol.
            cmbHttpProtocol.SelectedIndex = .ConnHttpProtocol
            txtHttpPort.SetValue(.ConnHttpPort)
        End With
        ' Dice se la finestra è modificata
        mModificato = False
        ' The loads above fire the change handlers, which set mModificato. This reset must stay
        ' last or the form opens as modified.
        btnApplica.Enabled = mModificato
    End Sub

    ''' <summary>
    ''' Assegna al contenitore dati i valori della finestra
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub fromFrm()

        With mTWS
            .ConnIndirizzoTCP = cmbIndirizzo.Text
            .TimeoutTCP = txtTimeoutTCP.IntegerValue
            .ConnFtpProtocol = cmbFtpPrococol.SelectedIndex
            .ConnFtpPort = Decimal.ToInt32(txtFtpPort.Value)
            .ConnUser = txtUser.Text
            .ConnPassword = txtPassword.Text
            .ConnHttpProtocol = cmbHttpProtocol.SelectedIndex
            .ConnHttpPort = Decimal.ToInt32(txtHttpPort.Value)

        End With
        ' impostazione di default della connessione attiva
        ZNET.Config.OperazioniAsincrone.TWS = modMain.PlcTWS
        ' Dice che la finestra non è più modificata
        mModificato = False

    End Sub
    ''' <summary>
    ''' Abilita o disabilita il bottone applica a secondo della validità della finestra
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub eventiValidazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtIndirizzo.TextChanged, _
    txtUser.TextChanged, txtPassword.TextChanged, txtFtpPort.TextChanged, _
    txtHttpPort.TextChanged, txtTimeoutTCP.TextChanged

        If TypeOf (sender) Is Landador.Controlli.RegExTextBox2 Then
            Dim cntrl As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
            ' An empty field clears the icon, but the buttons still depend on IsValid.
            If cntrl.IsValid Or cntrl.Text = String.Empty Then
                mEP.SetError(cntrl, String.Empty)
            Else
                mEP.SetError(cntrl, cntrl.GetErrorMessage)
            End If
        End If
        setModificato()
    End Sub
    ''' <summary>
    ''' Determina lo stato di modificato della finestra
    ''' </summary>
    ''' <remarks>Nel caso sia modificata attiva il bottone </remarks>
    Private Sub setModificato()
        mModificato = True
        ' Ports and timeout are not checked here; their designer ranges are 1..65535 and
        ' 10..600000.
        btnOK.Enabled = txtIndirizzo.IsValid AndAlso _
            txtPassword.IsValid AndAlso txtUser.IsValid
        btnApplica.Enabled = btnOK.Enabled
    End Sub
    Private Sub cmbFtpPrococol_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles cmbFtpPrococol.SelectedIndexChanged
        ' On these devices the protocol is locked to index 1 with port 22. Forcing the index
        ' re-enters this handler at most once; the second pass changes nothing, so it stops.
        If mTWS.IsRT OrElse mTWS.HasCyberSec Then
            cmbFtpPrococol.SelectedIndex = 1
            cmbFtpPrococol.Enabled = False
            txtFtpPort.SetValue(22)
        Else
            If cmbFtpPrococol.SelectedIndex = 0 Then
                txtFtpPort.Value = 21
            Else
                txtFtpPort.Value = 22
            End If
            setModificato()
        End If


    End Sub
    Private Sub cmbHttpProtocol_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles cmbHttpProtocol.SelectedIndexChanged
        If cmbHttpProtocol.SelectedIndex = 0 Then
            txtHttpPort.Value = 80
        Else
            txtHttpPort.Value = 443
        End If

        setModificato()
    End Sub

    Private Sub cmbIndirizzo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbIndirizzo.TextChanged
        ' The combo has no pattern of its own. Copying its text into the regex box lets that box's
        ' IP check drive the error icon and the buttons.
        txtIndirizzo.Text = cmbIndirizzo.Text
    End Sub

#End Region

#Region "Gestione Bottoni"

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' OK closes the dialog through its DialogResult either way; values are stored only when
        ' something changed.
        If mModificato Then
            fromFrm()
        End If

    End Sub

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        fromFrm()
        btnApplica.Enabled = False
    End Sub
#End Region

End Class
End Namespace

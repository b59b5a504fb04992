' Shows and edits the serial-port settings for the master, slave and front-jack ports, plus a
' delay before sending commands. On load, each value is copied into its control, and the edited
' flag is cleared. Every later edit sets that flag and recomputes which buttons are enabled.
' Apply, and OK through Apply, copy the values back and call SalvaImpostazioniGlobali. findModem
' separately lists modems found through WMI.
Imports System.Management
Imports C1.Win.C1List
Imports ZNET.Config
Imports ZNET.DS
Imports Landador.Utility

Public Class frmSetCOM
    Private mEP As New ErrorProvider(Me)
    ''' <summary>
    ''' Set by any TextChanged edit and cleared after loading or applying; Apply writes nothing
    ''' while it is False.
    ''' </summary>
    Private mModificato As Boolean
    ''' <summary>
    ''' May be Nothing; it is read only on load, to decide whether the master port is shown.
    ''' </summary>
    Private mTWS As TWS

    Private Sub frm_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

    Public Sub New(ByVal tws As TWS)
        InitializeComponent()
        mTWS = tws
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = Res.CommonRes.IconZNET

        ctlPsMaster.ToCtl(ParametriPsMaster, True)
        ctlPsSlave.ToCtl(ParametriPsSlave, True)
        ' ctlPsJackFrontale is loaded with False as the second argument, unlike the other two
        ' ports.
        ctlPsJackFrontale.ToCtl(ParametriPsJack, False)

        txtAttesaInvioComandi.Text = AttesaInvioComandi.ToString

        ' Filling the controls above raises TextChanged, which sets the flag, so it is reset here.
        mModificato = False

        statoPulsanti()

        'si presuppone di non avere mai un ZNETSlave connesso alla porta Master
        If Not mTWS Is Nothing Then
            ' The master port stays visible only for a ZNETSlave project that has a master module.
            If Not (mTWS.TipoProgetto = TipiProgetto.ZNETSlave AndAlso mTWS.ModuloMaster IsNot Nothing) Then
                ctlPsMaster.Visible = False

                'bisogna fare questo trick perchè il nuovo controllo ctlPortaSeriale è Dock Bottom e quindi non ha senso spostarlo
                gb4.Top -= ctlPsMaster.Height
                ' If the master control is 60 pixels high, gb4 moves up 60 and the form shrinks by
                ' 60.
                Me.Height -= ctlPsMaster.Height
            End If
        End If

    End Sub

    Private Sub statoPulsanti()
        ' OK needs all four inputs valid, and Apply also needs a pending edit.
        btnOK.Enabled = txtAttesaInvioComandi.IsValid AndAlso ctlPsJackFrontale.IsOK AndAlso ctlPsMaster.IsOK AndAlso ctlPsSlave.IsOK
        btnApplica.Enabled = btnOK.Enabled AndAlso mModificato
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' With no edit, OK just closes without saving.
        btnApplica_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        If mModificato Then
            ' Parsing relies on the text box's pattern, because both buttons stay disabled unless
            ' IsValid.
            AttesaInvioComandi = Integer.Parse(txtAttesaInvioComandi.Text)

            ctlPsSlave.FromCtl()
            ctlPsMaster.FromCtl()
            ctlPsJackFrontale.FromCtl()

            SalvaImpostazioniGlobali()

            mModificato = False
            statoPulsanti()
        End If
    End Sub

    Private Sub validazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAttesaInvioComandi.TextChanged, ctlPsMaster.TextChanged, ctlPsSlave.TextChanged, ctlPsJackFrontale.TextChanged

        ' Only RegExTextBox2 senders get an error mark, but every sender counts as an edit.
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            With CType(sender, Landador.Controlli.RegExTextBox2)
                If .IsValid Then
                    mEP.SetError(CType(sender, Control), String.Empty)
                Else
                    mEP.SetError(CType(sender, Control), CType(sender, Landador.Controlli.RegExTextBox2).GetErrorMessage)
                End If
            End With
        End If

        mModificato = True
        statoPulsanti()

    End Sub

    Private Function findModem() As TabelleDS.ModemDataTable

        Dim tbl As New TabelleDS.ModemDataTable

        Try
            Dim objSearcher As New ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_POTSModem")
            For Each modem As ManagementObject In objSearcher.Get
                ' Only modems whose StatusInfo is 3 are added.
                If CInt(modem("StatusInfo")) = 3 Then
                    ' AttachedTo "COM3" becomes port number 3.
                    tbl.AddModemRow(CInt(modem("AttachedTo").ToString.Replace("COM", String.Empty)), modem("Caption").ToString)
                End If
            Next
        Catch errMan As ManagementException
            'in Frame/Vista può essere negato l'accesso a questo metodo
            'evento non necessario implementare un reporting
        End Try

        ' If the query is denied, the table comes back empty.
        Return tbl

    End Function

End Class

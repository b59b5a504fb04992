' Drives the main window's central work area and its online operations. It swaps the single
' control shown in the central panel, asking whether to save changes before closing it, and lays
' out the module buttons in the top panel. It sends the project configuration to the connected
' unit with a sequence chosen by unit family: each sequence compiles, reads the unit's current
' configuration, retries with new credentials on a password error, asks for confirmation, then
' uploads and saves. A debug tab opens a serial terminal whose received text goes both to a text
' box and to a log file. mControlloCorrente is shared state: ConfigToTWS, apriControllo and the
' module-send handler first close it through chiudiControlloCorrente and stop if the user cancels.
#Region " Imports "

Imports System.Windows.Forms
Imports System.IO
Imports Landador.Utils
Imports System.Threading
Imports System.Drawing.Printing
Imports Landador.Controlli
Imports Landador.Extensions
Imports ZNET.ModuliNs
Imports ZNET.Controlli
Imports ZNET.Finestre
Imports ZNET.TestiNs
Imports Res
Imports System.Linq
Imports System.Drawing
Imports Landador.DriverIO
Imports Landador.Win32
Imports Landador
Imports Utilities.Assembly

#End Region

Namespace Finestre
''' <summary>
''' Implementa la logica dell'interfaccia utente della form principale
''' </summary>
''' <remarks></remarks>
Partial Public Class frmMain
    Inherits Form
    Implements IAggiornaModuli

#Region " Metodi e Event-Handlers "
    ''' <summary>
    ''' Returns True when closing was cancelled and the current control stays open. Returns False
    ''' when there was nothing to close, or when the control was closed and disposed. The current
    ''' control must implement IChiusura, or the DirectCast throws. With valid data the user chooses
    ''' save, discard or cancel. With invalid data only discard or keep open is offered, so invalid
    ''' data is never saved here.
    ''' </summary>
    Private Function chiudiControlloCorrente() As Boolean
        Dim frmRet As Boolean = False
        If Not mControlloCorrente Is Nothing Then
            Dim ctlChiudibile As IChiusura = DirectCast(mControlloCorrente, IChiusura)
            ' controllo se devo effettuare dei salvataggi
            If ctlChiudibile.Modificato Then
                If ctlChiudibile.DatiOK Then
                    Select Case MessageBox.Show(TestiLoc.Common.SalvaValModificati, CommonRes.ZNET_Name, _
                                                MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information)
                        Case DialogResult.Cancel
                            frmRet = True
                        Case DialogResult.Yes
                            ' Modificato is cleared after saving so the control is not reported as
                            ' changed again.
                            ctlChiudibile.Salva()
                            ctlChiudibile.Modificato = False
                        Case DialogResult.No
                            ctlChiudibile.Modificato = False
                    End Select
                Else
                    Select Case MessageBox.Show(TestiLoc.frmModuli.ChiusuraConDatiNonValidi, _
                                                CommonRes.ZNET_Name, MessageBoxButtons.YesNo, _
                                                MessageBoxIcon.Information)
                        Case DialogResult.Yes
                            ctlChiudibile.Modificato = False
                        Case DialogResult.No
                            frmRet = True
                    End Select
                End If
            End If

            ' se posso chiudere, chiudo
            If Not frmRet Then
                ' Dispose raises Disposed, whose handler also clears the field and resets the
                ' button highlight; the explicit assignment keeps the field Nothing in any case.
                mControlloCorrente.Hide()
                mControlloCorrente.Dispose()
                mControlloCorrente = Nothing
            End If
        End If
        Return frmRet
    End Function

    ''' <summary>
    ''' Yields the module bound to the current control only for ctlModulo and ctlUSERpre; any other
    ''' control type, or no control, gives Nothing.
    ''' </summary>
    Private Function getModuloFromControlloCorrente() As Moduli.Modulo
        If Not mControlloCorrente Is Nothing Then
            If TypeOf mControlloCorrente Is ctlModulo Then
                Return DirectCast(mControlloCorrente, ctlModulo).Modulo
            ElseIf TypeOf mControlloCorrente Is ctlUSERpre Then
                Return DirectCast(mControlloCorrente, ctlUSERpre).Modulo
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Shows the control for the chosen window in the central panel, replacing the current one. If
    ''' a control of the same type is already shown, nothing happens, so repeated clicks keep its
    ''' unsaved state.
    ''' </summary>
    Friend Sub apriControllo(ByVal finestra As ElencoControlli)

        ' Prelevo il tipo di controllo da creare in base al click effettuato
        Dim tipoDaCreare As Type = Nothing
        ' This Select Case only resolves the type for the comparison below; the second one builds
        ' the instance, so both must list the same cases for the checked type to match the created
        ' one. For TWS the type depends on the unit family: TWS4 family with MiniRTU, TWS4 family
        ' otherwise, or TWS5.
        Select Case finestra
            Case ElencoControlli.Variables
                tipoDaCreare = GetType(ctlVariables)
            Case ElencoControlli.VariabiliPLC
                tipoDaCreare = GetType(ctlVariablesPLC)
            Case ElencoControlli.VariabiliS7
                tipoDaCreare = GetType(ctlVariablesS7)
            Case ElencoControlli.TWS
                If PlcTWS.IsTWS4_Family Then
                    If PlcTWS.IsMiniRTU Then
                        tipoDaCreare = GetType(ctlTWS4_Mini)
                    Else
                        tipoDaCreare = GetType(ctlTWS4)
                    End If
                Else
                    tipoDaCreare = GetType(ctlTWS5)
                End If
            Case ElencoControlli.Telecontrollo
                tipoDaCreare = GetType(ctlTeleCommon)
            Case ElencoControlli.LogDati
                tipoDaCreare = GetType(ctlLogDati)
            Case ElencoControlli.ComandiSMS
                tipoDaCreare = GetType(ctlCMD)
            Case ElencoControlli.StatiSMS
                tipoDaCreare = GetType(ctlStatiSMS)
            Case ElencoControlli.Allarmi
                tipoDaCreare = GetType(ctlAllarmi)
            Case ElencoControlli.VariabiliCalcolate
                tipoDaCreare = GetType(ctlVariabiliCalcolate)
        End Select

        ' Se non ho già aperto un controllo dello stesso tipo procedo con la creazione
        If (mControlloCorrente Is Nothing OrElse mControlloCorrente.GetType IsNot tipoDaCreare) Then

            ' prima di aprire il nuovo controllo, chiudo quello aperto
            If chiudiControlloCorrente() Then Return

            ' Creation happens only after the old control is closed; if the user cancelled its
            ' save prompt, the method has already returned and the old control stays.
            Dim ctrl As Control = Nothing
            Select Case finestra
                Case ElencoControlli.Variables
                    ctrl = New ctlVariables(PlcTWS)
                Case ElencoControlli.VariabiliPLC
                    ctrl = New ctlVariablesPLC(PlcTWS)
                Case ElencoControlli.VariabiliS7
                    ctrl = New ctlVariablesS7(PlcTWS)
                Case ElencoControlli.TWS
                    If PlcTWS.IsTWS4_Family Then
                        If PlcTWS.IsMiniRTU Then
                            ctrl = New ctlTWS4_Mini(PlcTWS)
                        Else
                            ctrl = New ctlTWS4(PlcTWS)
                        End If
                    Else
                        ctrl = New ctlTWS5(PlcTWS)
                    End If
                Case ElencoControlli.Telecontrollo
                    ctrl = New ctlTeleCommon(PlcTWS)
                Case ElencoControlli.LogDati
                    ctrl = New ctlLogDati(PlcTWS)
                Case ElencoControlli.ComandiSMS
                    ctrl = New ctlCMD(PlcTWS)
                Case ElencoControlli.StatiSMS
                    ctrl = New ctlStatiSMS(PlcTWS)
                Case ElencoControlli.Allarmi
                    ctrl = New ctlAllarmi(PlcTWS)
                Case ElencoControlli.VariabiliCalcolate
                    ctrl = New ctlVariabiliCalcolate(PlcTWS)
            End Select

            ' Docking fills the central panel; assigning to mControlloCorrente hooks its Disposed
            ' event to mControlloCorrente_Disposed.
            ctrl.Dock = DockStyle.Fill
            pnlCentrale.Controls.Add(ctrl)
            mControlloCorrente = ctrl
            ' Index 0 is mPulsanteTWS, the first button added by aggiungiPulsantiProgetto, so the
            ' TWS view highlights it; -1 selects none.
            Select Case finestra
                Case ElencoControlli.TWS
                    aggiornaSelezionePulsanti(0)
                Case Else
                    aggiornaSelezionePulsanti(-1)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Closes the MDI children one at a time by closing whichever is active, once for each child
    ''' counted at the start.
    ''' </summary>
    Private Sub chiudiFinestre()
        For i As Integer = 0 To Me.MdiChildren.Length - 1
            Me.ActiveMdiChild.Close()
        Next
    End Sub

    ''' <summary>
    ''' Runs whenever the current control is disposed, including from chiudiControlloCorrente, so
    ''' the field never points to a disposed control and no button stays highlighted.
    ''' </summary>
    Private Sub mControlloCorrente_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles mControlloCorrente.Disposed
        mControlloCorrente = Nothing
        aggiornaSelezionePulsanti(-1)
    End Sub

#Region " Parte Debug "
    ''' <summary>
    ''' Fills the serial port list the first time the second tab is selected; mPorteCaricate stops
    ''' later selections from rescanning. Ports 1 to 16 are probed and only the available ones are
    ''' listed. With none, Connect stays disabled and the user is warned.
    ''' </summary>
    Private Sub tcLogDebug_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tcLogDebug.SelectedIndexChanged
        If Me.tcLogDebug.SelectedIndex = 1 AndAlso Not mPorteCaricate Then
            mPorteCaricate = True
            Me.cmbSeriali.Items.Clear()
            For i As Integer = 1 To 16
                If RS232.IsPortAvailable(i) Then Me.cmbSeriali.Items.Add(i)
            Next
            If Me.cmbSeriali.Items.Count > 0 Then
                Me.btnConnetti.Enabled = True
                Me.cmbSeriali.SelectedIndex = 0
            Else
                Me.btnConnetti.Enabled = False
                MessageBox.Show(TestiLoc.frmMain.NoCOMlibere, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Indica se l'elenco delle porte seriali è già stato caricato
    ''' </summary>
    ''' <remarks></remarks>
    Private mPorteCaricate As Boolean

    ''' <summary>
    ''' The button caption doubles as the connection state: with the Connect caption it opens a
    ''' session, otherwise it closes the current one. Connecting locks the port list, opens
    ''' Terminal.log for appending, and connects to the selected port at 115200 baud, 8 data bits,
    ''' no parity and 1 stop bit, with a timeout of 5000.
    ''' </summary>
    Private Sub btnConnetti_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConnetti.Click
        If Me.btnConnetti.Text = TestiLoc.frmMain.Connetti Then
            Me.cmbSeriali.Enabled = False
            ' The log goes to the project folder, or to the settings folder when no project is
            ' loaded; the folder is joined to the file name with no separator added, so it must
            ' already end with one.
            Dim CartellaLog As String
            If PlcTWS Is Nothing Then
                CartellaLog = Config.CartellaImpostazioni
            Else
                CartellaLog = PlcTWS.CartellaProgetto
            End If
            'sessione logging
            FileWriter = File.AppendText(CartellaLog & "Terminal.log")
            mConn.SetTimeout(5000)
            mConn.Connect(String.Empty, 0, Integer.Parse(Me.cmbSeriali.Text), 115200, 8, StopBitEnum.stop1, Modbus.ParityEnum.None)
        Else
            chiudiDebug()
        End If
    End Sub

    ''' <summary>
    ''' Ends a debug session: re-enables the port list, flushes and closes the log file,
    ''' disconnects, and restores the Connect caption and the disconnected status. It is called both
    ''' by the button and by conn_Error.
    ''' </summary>
    Private Sub chiudiDebug()
        Me.cmbSeriali.Enabled = True

        'end loggin
        FileWriter.Flush()
        FileWriter.Close()

        Me.mConn.Disconnect()

        Me.btnConnetti.Text = TestiLoc.frmMain.Connetti
        Me.lblStato.Text = TestiLoc.frmMain.StatoDisconnesso
    End Sub

    ''' <summary>
    ''' After connecting, the caption switches to Disconnect, which btnConnetti_Click uses to choose
    ''' the closing path, and the first receive is started.
    ''' </summary>
    Private Sub conn_Connected(ByVal sender As Object, ByVal e As EventArgs) Handles mConn.Connected
        Me.btnConnetti.Text = TestiLoc.frmMain.Disconnetti
        Me.lblStato.Text = TestiLoc.frmMain.StatoConnesso
        Me.mConn.Receive()
    End Sub

    ''' <summary>
    ''' Each chunk goes to the log file and to the text box, then a new receive is started; together
    ''' with Conn_TimeOut this keeps a receive pending for as long as the session lasts.
    ''' </summary>
    Private Sub conn_DataReceived(ByVal sender As Object, ByVal e As DataEventArgs) Handles mConn.DataReceived
        Dim Contenuto As String = e.Message
        'scrivo il debug
        FileWriter.Write(Contenuto)
        Me.txtRicezione.AppendText(Contenuto)

        Me.mConn.Receive()
    End Sub

    ''' <summary>
    ''' Any connection error is logged and ends the session, which also closes the log file.
    ''' </summary>
    Private Sub conn_Error(ByVal sender As Object, ByVal e As MsgEventArgs) Handles mConn.Error
        MainLog.WriteError(e.Message)
        chiudiDebug()
    End Sub

    ''' <summary>
    ''' A timeout only rearms reception, so an idle line does not end the session.
    ''' </summary>
    Private Sub Conn_TimeOut(ByVal sender As Object, ByVal e As EventArgs) Handles mConn.TimeOut
        mConn.Receive()
    End Sub
#End Region
    Private Sub miOnlineConfigToTWS_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles miOnlineConfigToTWS.Click
        ConfigToTWS()
    End Sub
    ''' <summary>
    ''' Closes the current control first and stops if the user cancels. A modified project is saved
    ''' so the compiled and sent configuration matches the saved file. The send sequence is then
    ''' chosen by the same family tests used in apriControllo.
    ''' </summary>
    Friend Sub ConfigToTWS()
        If (chiudiControlloCorrente()) Then Return

        'Controllo che il progetto attualmente aperto sia salvato.
        If PlcTWS.Modificato Then
            salvaProgetto(mFileProgetto)
            PlcTWS.Modificato = False
        End If
        If PlcTWS.IsTWS4_Family Then
            If PlcTWS.IsMiniRTU Then
                configToTWS_miniRTU()
            Else
                configToTWS_Straton()
            End If
        Else
            configToTWS_Tws5()
        End If
    End Sub
    ''' <summary>
    ''' MiniRTU sequence: compiles, reads the configuration from the unit, retries with new
    ''' credentials on a password error, asks for confirmation, then uploads. On success the
    ''' project's connection settings are replaced and the project is saved.
    ''' </summary>
    Private Sub configToTWS_miniRTU()
        compilaProgettoStraton()

        Dim configFromTwsPath As String
        Dim result As AsyncOp.DownloadConfigEnum
        Dim interrompi As Boolean
        Dim procedi = False

        Dim frm1 As New frmProprietaProgetti
        Dim configNonConf = False
        Dim configFromTws = False

        With PlcTWS
            ' The credentials start from the project's ConnUser and ConnPassword and change only
            ' on a password retry; the same pair is later used for the upload.
            Dim utente = .ConnUser
            Dim password = .ConnPassword
            ' The loop repeats only on a password error: the user enters new credentials and the
            ' download is retried. Closing that dialog without OK abandons the whole send, as does
            ' an error or cancel reported by the async operation.
            While True
                interrompi = False
                'Upload della conf da TWS4 di default
                configFromTwsPath = Path.GetTempPath & Config.FILE_CONF_TWS

                ' Any leftover file at the temporary path is removed before the download, so an
                ' earlier copy cannot be handed to frm1.Init.
                If File.Exists(configFromTwsPath) Then
                    File.Delete(configFromTwsPath)
                End If

                Config.OperazioniAsincrone.BeginConfigFromTWS(utente, password)

                If Config.OperazioniAsincrone.ErrorOrCancel Then
                    Return
                End If

                result = Config.OperazioniAsincrone.DownloadConfigResult
                ' On OK the properties form is initialised from the downloaded file, which is
                ' deleted right after, so Init must be done with it by then. A result that is none
                ' of these three cases leaves both flags False, so nothing is sent.
                Select Case result
                    Case AsyncOp.DownloadConfigEnum.OK
                        configFromTws = True
                        frm1.Init(PlcTWS, configFromTwsPath)
                        File.Delete(configFromTwsPath)
                    Case AsyncOp.DownloadConfigEnum.ConfigNonPresente
                        configNonConf = True
                    Case AsyncOp.DownloadConfigEnum.ErrPassword
                        interrompi = True
                End Select

                If Not interrompi Then Exit While

                Dim frm = New frmUtentePassword
                frm.SetForm(utente, password, TestiLoc.frmMain.BadUser)
                If frm.ShowDialog <> DialogResult.OK Then
                    Return
                End If
                utente = frm.User
                password = frm.Password
            End While

            ' With no configuration on the unit the user confirms in a message box; with one, frm1
            ' is shown and only Yes proceeds.
            If configNonConf Then
                If MsgBox(TestiLoc.frmMain.ConfigurazioneNonPresente & ControlChars.CrLf & _
                          TestiLoc.frmMain.OnlineScarica2, _
                           MsgBoxStyle.Information Or MsgBoxStyle.YesNo, _
                           TestiLoc.frmMain.OnlineScarica3) = MsgBoxResult.Yes Then
                    procedi = True
                End If
            ElseIf configFromTws AndAlso frm1.ShowDialog(Me) = DialogResult.Yes Then
                procedi = True
            End If

            ' After a successful upload the project's connection user, password and HTTP port
            ' become the web root values from ParametriStraton, and the project is saved again to
            ' keep them.
            If procedi Then
                Config.OperazioniAsincrone.BeginConfigToTWS(utente, password)
                'Invio la configurazione al modulo miniRTU
                If Not Config.OperazioniAsincrone.ErrorOrCancel Then
                    .ConnUser = .ParametriStraton.WebRootUser
                    .ConnPassword = .ParametriStraton.WebRootPassword
                    .ConnHttpPort = .ParametriStraton.WebServerPort
                    salvaProgetto(mFileProgetto)
                End If
            End If
        End With

    End Sub
    ''' <summary>
    ''' TWS4 sequence: the same download, retry and confirm steps as configToTWS_miniRTU, then a
    ''' firmware version check before the upload. On success the FTP credentials become the
    ''' connection credentials, the project is saved and the unit is restarted.
    ''' </summary>
    Private Sub configToTWS_Straton()
        compilaProgettoStraton()

        Dim configFromTwsPath As String
        Dim result As AsyncOp.DownloadConfigEnum
        Dim interrompi As Boolean
        Dim procedi = False

        Dim frm1 As New frmProprietaProgetti
        Dim configNonConf = False
        Dim configFromTws = False

        With PlcTWS
            Dim utente = .ConnUser
            Dim password = .ConnPassword
            While True
                interrompi = False
                'Upload della conf da TWS4 di default
                configFromTwsPath = Path.GetTempPath
                ' The temp folder is kept on its own in configFromTwsPath because fwver.txt is
                ' later read from the same folder.
                Dim DestFile = configFromTwsPath & Config.FILE_CONF_TWS

                If File.Exists(DestFile) Then
                    File.Delete(DestFile)
                End If

                Config.OperazioniAsincrone.BeginConfigFromTWS(utente, password)

                If Config.OperazioniAsincrone.ErrorOrCancel Then
                    Return
                End If

                result = Config.OperazioniAsincrone.DownloadConfigResult
                Select Case result
                    Case AsyncOp.DownloadConfigEnum.OK
                        configFromTws = True
                        frm1.Init(PlcTWS, DestFile)
                        File.Delete(DestFile)
                    Case AsyncOp.DownloadConfigEnum.ConfigNonPresente
                        configNonConf = True
                    Case AsyncOp.DownloadConfigEnum.ErrPassword
                        interrompi = True
                End Select

                If Not interrompi Then Exit While

                Dim frm = New frmUtentePassword
                frm.SetForm(utente, password, TestiLoc.frmMain.BadUser)
                If frm.ShowDialog <> DialogResult.OK Then
                    Return
                End If
                utente = frm.User
                password = frm.Password
            End While

            If configNonConf Then
                If MsgBox(TestiLoc.frmMain.ConfigurazioneNonPresente & ControlChars.CrLf & _
                          TestiLoc.frmMain.OnlineScarica2, _
                          MsgBoxStyle.Information Or MsgBoxStyle.YesNo, _
                          TestiLoc.frmMain.OnlineScarica3) = MsgBoxResult.Yes Then
                    procedi = True
                End If
            ElseIf configFromTws AndAlso frm1.ShowDialog(Me) = DialogResult.Yes Then
                procedi = True
            End If

            If procedi Then
                ' Version check: a stale fwver.txt is removed and the version is read from the
                ' unit. An error or cancel here skips the upload entirely, while a result other
                ' than OK skips only the check and still uploads.
                Dim DestFile = configFromTwsPath & "fwver.txt"
                If File.Exists(DestFile) Then
                    File.Delete(DestFile)
                End If
                Config.OperazioniAsincrone.BeginLinuxVerFromTWS(utente, password)
                If Not Config.OperazioniAsincrone.ErrorOrCancel Then
                    result = Config.OperazioniAsincrone.DownloadConfigResult
                    Select Case result
                        Case AsyncOp.DownloadConfigEnum.OK
                            Dim fwRel As String = FileUtils.ReadFromFile(DestFile).Trim
                            ' Only a trimmed value of at least 3 characters is stored as
                            ' FirmwareRelease. It is split on '_': the part before is the key for
                            ' MinFwVer and the part after must be an integer. For "X_3" with
                            ' MinFwVer("X") equal to 5, 3 < 5 and the warning shows X3 and X5;
                            ' answering No logs the cancellation and returns without sending. With
                            ' no underscore or a non-numeric second part, no warning is shown.
                            If fwRel.IsNotEmptyOrWhiteSpace AndAlso fwRel.Length >= 3 Then
                                PlcTWS.ParametriStraton.FirmwareRelease = fwRel
                                Dim linVer As Integer
                                Dim aVer As String() = fwRel.Split("_"c)
                                If aVer.Length > 1 AndAlso Integer.TryParse(aVer(1), linVer) Then
                                    If linVer < PlcTWS.MinFwVer(aVer(0)) Then
                                        If MessageBox.Show(TestiLoc.Common.OldLinuxVer.FormatWith( _
                                            aVer(0) & linVer, aVer(0) & PlcTWS.MinFwVer(aVer(0))), _
                                                CommonRes.ZNET_Name, MessageBoxButtons.YesNo,
                                                MessageBoxIcon.Warning, _
                                                MessageBoxDefaultButton.Button1) = DialogResult.No Then
                                            MainLog.WriteInfo(TestiLoc.Common.InvioAnnullato)
                                            Return
                                        End If
                                    End If
                                End If
                            End If
                            ' fwver.txt is deleted only on the OK branch.
                            File.Delete(DestFile)
                    End Select

                    Config.OperazioniAsincrone.BeginConfigToTWS(utente, password)
                    'Invio la configurazione al modulo TWS4
                    If Not Config.OperazioniAsincrone.ErrorOrCancel Then
                        .ConnUser = .ParametriStraton.FtpUser
                        .ConnPassword = .ParametriStraton.FtpPassword
                        salvaProgetto(mFileProgetto)
                        ' The restart comes only after the upload has succeeded and the new
                        ' credentials are saved.
                        onlineRestartTWS()
                    End If
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' TWS5 sequence: first checks whether the ZNET project is on the unit, retrying with new
    ''' credentials on a password error. If it is missing, the project is downloaded to the unit and
    ''' the configuration is sent without asking. Otherwise the same read, retry and confirm steps
    ''' as the TWS4 paths follow. On success the TWS5 admin credentials become the connection
    ''' credentials and the project is saved.
    ''' </summary>
    Private Sub configToTWS_Tws5()
        compilaProgettoTws5()

        Dim configFromTwsPath As String
        Dim result As AsyncOp.DownloadConfigEnum
        Dim interrompi As Boolean
        Dim procedi = False

        Dim frm1 As New frmProprietaProgetti
        Dim configNonConf = False
        Dim configFromTws = False

        With PlcTWS
            Dim utente = .ConnUser
            Dim password = .ConnPassword
            While True
                interrompi = False
                'Controllo la presensa ed integrità del progetto ZNET sul TWS.
                Config.OperazioniAsincrone.BeginCheckZnetProject(utente, password)
                If Config.OperazioniAsincrone.ErrorOrCancel Then
                    Return
                End If
                ' Only ConfigNonPresente and ErrPassword matter here; any other result leaves both
                ' flags False and goes on to read the existing configuration.
                Select Case Config.OperazioniAsincrone.DownloadConfigResult
                    Case AsyncOp.DownloadConfigEnum.ConfigNonPresente
                        configNonConf = True
                    Case AsyncOp.DownloadConfigEnum.ErrPassword
                        interrompi = True
                End Select

                If Not interrompi Then Exit While

                Dim frm = New frmUtentePassword
                frm.SetForm(utente, password, TestiLoc.frmMain.BadUser)
                If frm.ShowDialog <> DialogResult.OK Then
                    Return
                End If
                utente = frm.User
                password = frm.Password
            End While

            If configNonConf Then
                ' An error or cancel while putting the project on the unit ends the send;
                ' otherwise procedi is set with no confirmation dialog.
                Config.OperazioniAsincrone.BeginDownloadZnetProject(utente, password)
                If Config.OperazioniAsincrone.ErrorOrCancel Then
                    Return
                End If
                procedi = True
            Else
                'Upload della conf da TWS5 di default
                While True
                    interrompi = False
                    ' configNonConf is False when this branch starts, but the read below can still
                    ' set it, which leads to the confirmation message further down.
                    configFromTwsPath = Path.GetTempPath & Config.FILE_CONF_TWS

                    If File.Exists(configFromTwsPath) Then
                        File.Delete(configFromTwsPath)
                    End If

                    Config.OperazioniAsincrone.BeginConfigFromTWS(utente, password)

                    If Config.OperazioniAsincrone.ErrorOrCancel Then
                        Return
                    End If

                    result = Config.OperazioniAsincrone.DownloadConfigResult
                    Select Case result
                        Case AsyncOp.DownloadConfigEnum.OK
                            configFromTws = True
                            frm1.Init(PlcTWS, configFromTwsPath)
                            File.Delete(configFromTwsPath)
                        Case AsyncOp.DownloadConfigEnum.ConfigNonPresente
                            configNonConf = True
                        Case AsyncOp.DownloadConfigEnum.ErrPassword
                            interrompi = True
                    End Select

                    If Not interrompi Then Exit While

                    Dim frm = New frmUtentePassword
                    frm.SetForm(utente, password, TestiLoc.frmMain.BadUser)
                    If frm.ShowDialog <> DialogResult.OK Then
                        Return
                    End If
                    utente = frm.User
                    password = frm.Password
                End While

                If configNonConf Then
                    If MsgBox(TestiLoc.frmMain.ConfigurazioneNonPresente & ControlChars.CrLf & _
                              TestiLoc.frmMain.OnlineScarica2, _
                              MsgBoxStyle.Information Or MsgBoxStyle.YesNo, _
                              TestiLoc.frmMain.OnlineScarica3) = MsgBoxResult.Yes Then
                        procedi = True
                    End If
                ElseIf configFromTws AndAlso frm1.ShowDialog(Me) = DialogResult.Yes Then
                    procedi = True
                End If
            End If

            If procedi Then
                Config.OperazioniAsincrone.BeginConfigToTWS(utente, password)
                'Invio la configurazione al modulo TWS5
                If Not Config.OperazioniAsincrone.ErrorOrCancel Then
                    .ConnUser = .ParametriTws5.AdminUser
                    .ConnPassword = .ParametriTws5.AdminPassword
                    salvaProgetto(mFileProgetto)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' The current control is closed first; if the user cancels its save prompt, the operation is
    ''' not started.
    ''' </summary>
    Private Sub miOnlineScaricaModuli_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles miOnlineScaricaModuli.Click
        If chiudiControlloCorrente() Then Exit Sub

        Config.OperazioniAsincrone.BeginScaricaConfigModuli()
    End Sub

    Private Sub miOnlineUploadZipToTarget_Click(ByVal sender As Object, ByVal e As EventArgs) Handles miOnlineUploadZipToTarget.Click
        scaricaZIP()
    End Sub

    ''' <summary>
    ''' Starts the ZIP operation directly, without closing the current control.
    ''' </summary>
    Private Sub scaricaZIP()
        Config.OperazioniAsincrone.BeginScaricaZIP()
    End Sub

    ''' <summary>
    ''' Lays the buttons out left to right in list order. It wraps to a new row when a button plus
    ''' MARGINE_PULSANTI would pass the panel's client width. Each button is placed from the one
    ''' before it, so mPulsanti(0) must already be positioned, which aggiungiPulsantiProgetto does.
    ''' Example with width 200, margin 5 and 60-wide buttons: lefts 5, 65, 125; then
    ''' 185+60+5=250&gt;200 wraps the fourth button to left 5 on the next row. Buttons in a row
    ''' touch, with no gap.
    ''' </summary>
    Private Sub posizionaPulsanti()
        If Me.mPulsanti.Count > 1 Then
            Me.pnlAlto.SuspendLayout()
            For i As Integer = 1 To mPulsanti.Count - 1
                Dim btnCorrente = mPulsanti(i)
                Dim btnPrecedente = mPulsanti(i - 1)
                Dim p = btnPrecedente.Left + btnPrecedente.Width
                If p + btnCorrente.Width + MARGINE_PULSANTI > Me.pnlAlto.ClientSize.Width Then
                    btnCorrente.Left = MARGINE_PULSANTI
                    btnCorrente.Top = btnPrecedente.Top + btnPrecedente.Height + MARGINE_PULSANTI
                Else
                    btnCorrente.Left = p
                    btnCorrente.Top = btnPrecedente.Top
                End If
            Next
            Me.pnlAlto.ResumeLayout()
        End If
    End Sub


#Region "gestione splitter"
    ''' <summary>
    ''' Re-runs the button layout on every layout pass of the top panel, so resizing rewraps the
    ''' rows.
    ''' </summary>
    Private Sub pnlAlto_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) _
        Handles pnlAlto.Layout
        posizionaPulsanti()
    End Sub

    ''' <summary>
    ''' Snaps the splitter to whole button rows; Conf_PH is one row height, the button height plus
    ''' the margin. A position less than half a row below the panel top is raised to one row. The
    ''' value is then rounded to a multiple of Conf_PH by adding half a row and using integer
    ''' division, then offset by the panel top plus 4. Example: height 30, margin 5, panel top 50,
    ''' e.Y 120 gives Conf_PH 35 and y 120+17=137. Then 35*(137\35)=105, so the result is
    ''' 105+50+4=159.
    ''' </summary>
    Private Sub splitterO0_SplitterMoving(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) _
        Handles SplitterO0.SplitterMoving
        Dim Conf_PH = mPulsanteTWS.Height + MARGINE_PULSANTI
        Dim y As Integer
        If e.Y - Me.pnlAlto.Top < Conf_PH \ 2 Then
            y = Conf_PH
        Else
            y = e.Y
        End If
        y += Conf_PH \ 2
        mPosizioneSplitter = Conf_PH * (y \ Conf_PH) + Me.pnlAlto.Top + 4
        e.SplitY = mPosizioneSplitter
    End Sub
#End Region

#End Region

#Region " Gestione aggiunta moduli "
    ''' <summary>
    ''' Hides the side, bottom and top panels. On the first call only, it builds the add-module
    ''' menus and the TWS button; mPulsanteTWS being Nothing marks that first call.
    ''' </summary>
    Private Sub aggiungiPulsantiProgetto()
        visualizzaPannelloSx(False)
        visualizzaPannelloBasso(False)
        visualizzaPannelloAlto(False)

        If mPulsanteTWS Is Nothing Then
            ' The four category submenus go into cmAggiungi first, in D, A, I, O order, because
            ' the loop below reaches them by index 0 to 3.
            cmAggiungi.Items.Add(New ToolStripMenuItem(miAggiungiModuloD.Text))
            cmAggiungi.Items.Add(New ToolStripMenuItem(miAggiungiModuloA.Text))
            cmAggiungi.Items.Add(New ToolStripMenuItem(miAggiungiModuloI.Text))
            cmAggiungi.Items.Add(New ToolStripMenuItem(miAggiungiModuloOld.Text))

            With Config.ImpostazioniModuli
                Dim ctx As ToolStripMenuItem = Nothing
                Dim ctx1 As ToolStripMenuItem = Nothing
                Dim mnuAggiungi As ToolStripMenuItem
                Dim Item As ToolStripItem
                For i As Integer = 0 To .Moduli.Count - 1
                    Select Case .Moduli(i).Categoria
                        Case "D" : ctx = miAggiungiModuloD : ctx1 = CType(cmAggiungi.Items(0), ToolStripMenuItem)
                        Case "A" : ctx = miAggiungiModuloA : ctx1 = CType(cmAggiungi.Items(1), ToolStripMenuItem)
                        Case "I" : ctx = miAggiungiModuloI : ctx1 = CType(cmAggiungi.Items(2), ToolStripMenuItem)
                        Case "O" : ctx = miAggiungiModuloOld : ctx1 = CType(cmAggiungi.Items(3), ToolStripMenuItem)
                    End Select
                    ctx.DropDownItems.Add(.Moduli(i).NomeTipo, Nothing, AddressOf miAggiungiModuloClick)
                    ctx1.DropDownItems.Add(.Moduli(i).NomeTipo, Nothing, AddressOf miAggiungiModuloClick)
                Next

                ' The user-module submenus are created twice, as separate items for the main menu
                ' and the context menu, each named with ModuliUtente or ModuliUtenteProgetto.
                mnuAggiungi = New ToolStripMenuItem(TestiLoc.frmMain.ModuliUtente)
                mnuAggiungi.Name = ModuliUtente
                miAggiungiModulo.DropDownItems.Add(mnuAggiungi)

                mnuAggiungi = New ToolStripMenuItem(TestiLoc.frmMain.ModuliUtenteProgetto)
                mnuAggiungi.Name = ModuliUtenteProgetto
                miAggiungiModulo.DropDownItems.Add(mnuAggiungi)


                mnuAggiungi = New ToolStripMenuItem(TestiLoc.frmMain.ModuliUtente)
                mnuAggiungi.Name = ModuliUtente
                cmAggiungi.Items.Add(mnuAggiungi)

                mnuAggiungi = New ToolStripMenuItem(TestiLoc.frmMain.ModuliUtenteProgetto)
                mnuAggiungi.Name = ModuliUtenteProgetto
                cmAggiungi.Items.Add(mnuAggiungi)

                ' A separator and a delete entry are appended to cmElimina, only on the first call
                ' like the rest of this block.
                cmElimina.Items.Add("-", Nothing)
                Item = cmElimina.Items.Add(TestiLoc.frmMain.EliminaModulo, Nothing, AddressOf mnuEliminaModulo1_Click)
                ZnetImageList.SetImageKeyTSI(Item, "DeleteRed")
            End With

            ' The TWS button is created with no module and caption 0. It is the first item in
            ' mPulsanti, which posizionaPulsanti uses as the anchor and apriControllo highlights
            ' with index 0.
            mPulsanteTWS = New ButtonModulo(Nothing)
            mPulsanteTWS.Text = CStr(0)
            mPulsanti.Add(mPulsanteTWS)
            mPulsanteTWS.Left = MARGINE_PULSANTI
            mPulsanteTWS.Top = MARGINE_PULSANTI
            Me.pnlAlto.Controls.Add(mPulsanteTWS)
        End If
        ' Runs on every call, also when the buttons and menus already exist.
        inizializzaModuli()
    End Sub
#End Region

End Class

End Namespace

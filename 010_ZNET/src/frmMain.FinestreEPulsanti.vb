' Manages the main form's MDI child windows, a serial debug terminal, online transfers to the
' target, and the row of module buttons with their menus. apriFinestra brings an already open
' child to the front or creates one, and FinCorrente tracks the last opened child until its Closed
' event clears it. The serial handlers form a receive loop: after connecting and after every
' packet or timeout they call mConn.Receive again, while FileWriter collects the text until
' chiudiDebug closes it. scarica reads the configuration from the target first and sends the
' project's configuration only after the user confirms. Adding, deleting, moving and drag-dropping
' modules change PlcTWS.Moduli, keep data-recorder channel module numbers aligned with the new
' positions, and then call AggiornaModuli.
#Region " Imports "

Imports System.IO
Imports System.Threading
Imports Landador.Utility
Imports Landador.DriverIO
Imports Landador.Configurazione
Imports Landador.Configurazione.TechValueCollections
Imports Landador.Macchine.Impianti
Imports Landador.Controlli
Imports C1.Win.C1TrueDBGrid
Imports C1.Win.C1Input
Imports System.Collections.Generic
Imports Landador.Utility.Text
Imports System.Drawing.Printing
Imports TD.SandBar
Imports ZNET.Finestre

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Variables "

#End Region   'Private Variables 

#Region " Gestione Finestre And toolbar Progetto "

#Region " Apri Finestra Nuovo Progetto "

    ''' <summary> Apre finestre non legate ai Moduli.
    ''' Le finestre legate ai moduli hanno una gestione propria perchè
    ''' occorre prima creare il progetto TWS. </summary>
    Private Sub apriFinestra(ByVal fin As ElencoFinestre)

        Dim fineTrovata As Form
        Dim Y As System.Type = Nothing
        ' Maps the request to the form type used only to look for an already open instance; an
        ' unmatched value leaves Y as Nothing, which no child type can match.
        Select Case fin
            Case ElencoFinestre.Variables
                Y = GetType(frmVariables)
            Case ElencoFinestre.Variabili
                Y = GetType(frmVariabili)
            Case ElencoFinestre.VariabiliIEC
                Y = GetType(frmVariabiliIEC)
            Case ElencoFinestre.Telecontrollo
                Y = GetType(frmTelecontrollo)
            Case ElencoFinestre.VariabiliLog
                Y = GetType(frmVariabiliLog)
            Case ElencoFinestre.AllarmiStd
                Y = GetType(frmAllarmiStd)
            Case ElencoFinestre.VarConf
                Y = GetType(frmVarConf)
            Case ElencoFinestre.VariabiliPLC
                Y = GetType(frmVariablesPLC)
            Case ElencoFinestre.FunzioniAutomazione
                Y = GetType(frmFunzioniAutomazione)
            Case ElencoFinestre.RotazionePompe
                Y = GetType(frmRotazionePompe)
            Case ElencoFinestre.ComandiSMS
                Y = GetType(frmSMSCmd)
            Case ElencoFinestre.StatiSMS
                Y = GetType(frmSMSStati)
            Case ElencoFinestre.TWS
                Y = GetType(frmTWS)
            Case ElencoFinestre.Allarmi
                Y = GetType(frmAllarmi)
            Case ElencoFinestre.UdM
                Y = GetType(frmUdM)
            Case ElencoFinestre.Canali
                Y = GetType(frmCanali)
            Case ElencoFinestre.CanaliCalcolati
                Y = GetType(frmCanaliCalcolati)
            Case ElencoFinestre.DRAllarmi
                Y = GetType(frmViewAllarmi)
            Case Else
                Y = Nothing
        End Select
        ' An open instance is activated and the method returns, so asking again brings the
        ' existing window forward instead of creating a second one.
        For a As Integer = 0 To MdiChildren.Length - 1
            ' The program's panels (frmCanali, frmViewAllarmi...) stand in a frmPannello.
            If MdiChildren(a).GetType Is Y OrElse TypeOf MdiChildren(a) Is frmPannello AndAlso MdiChildren(a).Controls(0).GetType Is Y Then
                MdiChildren(a).Activate()
                Exit Sub
            End If
        Next a

        ' When ChiudiFinCorrente returns True, nothing new is created.
        If ChiudiFinCorrente() = True Then Exit Sub ' Spazio per chiudere finestra corrente
        fineTrovata = Nothing
        ' Builds the form, passing PlcTWS to most constructors; Canali, CanaliCalcolati and
        ' DRAllarmi are wrapped in frmPannello, the same wrapping the lookup above checks through
        ' Controls(0).
        Select Case fin
            Case ElencoFinestre.Variables
                fineTrovata = New frmVariables(PlcTWS)
            Case ElencoFinestre.Variabili
                fineTrovata = New frmVariabili(PlcTWS)
            Case ElencoFinestre.VariabiliIEC
                fineTrovata = New frmVariabiliIEC(PlcTWS)
            Case ElencoFinestre.Telecontrollo
                fineTrovata = New frmTelecontrollo(PlcTWS)
            Case ElencoFinestre.VariabiliLog
                fineTrovata = New frmVariabiliLog
            Case ElencoFinestre.Allarmi
                fineTrovata = New frmAllarmi
            Case ElencoFinestre.AllarmiStd
                fineTrovata = New frmAllarmiStd(PlcTWS)
            Case ElencoFinestre.VarConf
                fineTrovata = New frmVarConf(PlcTWS)
            Case ElencoFinestre.VariabiliPLC
                fineTrovata = New frmVariablesPLC(PlcTWS)
            Case ElencoFinestre.FunzioniAutomazione
                fineTrovata = New frmFunzioniAutomazione(PlcTWS)
            Case ElencoFinestre.RotazionePompe
                fineTrovata = New frmRotazionePompe(PlcTWS)
            Case ElencoFinestre.ComandiSMS
                fineTrovata = New frmSMSCmd(PlcTWS)
            Case ElencoFinestre.StatiSMS
                fineTrovata = New frmSMSStati(PlcTWS)
            Case ElencoFinestre.TWS
                fineTrovata = New frmTWS(PlcTWS)
            Case ElencoFinestre.UdM
                fineTrovata = New frmUdM(PlcTWS)
            Case ElencoFinestre.Canali
                fineTrovata = New frmPannello(New frmCanali(PlcTWS))
            Case ElencoFinestre.CanaliCalcolati
                fineTrovata = New frmPannello(New frmCanaliCalcolati(PlcTWS))
            Case ElencoFinestre.DRAllarmi
                fineTrovata = New frmPannello(New frmViewAllarmi(PlcTWS))
        End Select
        ' MdiParent is set before Show so the form opens inside this window; storing it in
        ' FinCorrente ties its Closed event to FinCorrente_Closed.
        fineTrovata.MdiParent = Me
        fineTrovata.Show()
        FinCorrente = fineTrovata
        ' The TWS window passes 0, the position at which mPulsanteTWS is added to mPulsanti; every
        ' other window passes -1.
        Select Case fin
            Case ElencoFinestre.TWS
                aggiornaSelezionePulsanti(0)
            Case Else
                aggiornaSelezionePulsanti(-1)
        End Select
        RidimensionaChildren()
    End Sub

    ''' <summary>
    ''' Closes only the first frmVariabili child found; the module and master removal handlers call
    ''' it before or after changing PlcTWS.
    ''' </summary>
    Public Sub ChiudiFinestraVariabili()

        For a As Integer = 0 To MdiChildren.Length - 1
            If MdiChildren(a).GetType Is GetType(frmVariabili) Then
                MdiChildren(a).Close()
                Exit Sub ' Non chiude subito la finestra ma viene generato un evento
            End If
        Next a

    End Sub

    ''' <summary>
    ''' Calls Close once per child counted when the loop starts, each time on whichever child is
    ''' active at that moment.
    ''' </summary>
    Private Sub chiudiFinestre()

        For a As Integer = 0 To MdiChildren.Length - 1
            ActiveMdiChild.Close()
        Next a

    End Sub


    ''' <summary>
    ''' Runs when the form last stored in FinCorrente closes: it drops the reference and resets the
    ''' button selection.
    ''' </summary>
    Private Sub FinCorrente_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles FinCorrente.Closed
        FinCorrente = Nothing
        aggiornaSelezionePulsanti(-1)
    End Sub

#End Region   'Apri Finestra Nuovo Progetto 

#Region " Gestione Seriale per il debug "

    ''' <summary>
    ''' The Static flag survives between calls, so ports 1 to 16 are probed only the first time page
    ''' 1 is shown; later visits reuse the list, even when it is empty and the connect button is
    ''' disabled.
    ''' </summary>
    Private Sub tcLogDebug_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcLogDebug.SelectedPageChanged
        Static porteCaricate As Boolean
        If (tcLogDebug.SelectedIndex = 1) AndAlso (porteCaricate = False) Then
            porteCaricate = True
            cmbSeriali.Items.Clear()
            Dim PortNumber As Integer
            For PortNumber = 1 To 16
                If RS232.IsPortAvailable(PortNumber) Then
                    cmbSeriali.Items.Add(PortNumber)
                End If
            Next PortNumber
            If cmbSeriali.Items.Count > 0 Then
                btnConnetti.Enabled = True
                cmbSeriali.SelectedIndex = 0 ' Seleziono la prima porta disponibile da 1 a 16 (prima della modifica 14)
            Else
                btnConnetti.Enabled = False
                MessageBox.Show(TestiNs.TestiLoc.frmMain.NoCOMlibere, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The button's text decides the action: it reads Disconnetti only after conn_Connected, so a
    ''' click before the connection completes still takes the connect branch.
    ''' </summary>
    Private Sub btnConnetti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConnetti.Click
        If btnConnetti.Text = TestiNs.TestiLoc.frmMain.Connetti Then
            cmbSeriali.Enabled = False
            Dim pathLogger As String
            ' The log folder is the settings folder without a project, otherwise the project
            ' folder; "Terminal.log" is concatenated directly, so that folder string must end with
            ' a separator.
            If PlcTWS Is Nothing Then
                pathLogger = Config.CartellaImpostazioni
            Else
                pathLogger = PlcTWS.CartellaProgetto
            End If
            ' AppendText keeps earlier log content; the writer stays open until chiudiDebug
            ' flushes and closes it.
            FileWriter = File.AppendText(pathLogger & "Terminal.log")
            mConn.SetTimeout(5000)
            ' The port number is parsed from the combo text, which holds only numbers added by the
            ' scan; the link uses 115200 baud, 8 data bits, one stop bit and no parity.
            mConn.Connect(String.Empty, ConnectionType.COMPort, Integer.Parse(cmbSeriali.Text), 115200, 8, StopBitEnum.One, Modbus.ParityEnum.None)
        Else
            chiudiDebug()
        End If
    End Sub

    ''' <summary>
    ''' Shared by the disconnect click and the error handler; it restores the button and label texts
    ''' so the next click connects again.
    ''' </summary>
    Private Sub chiudiDebug()

        cmbSeriali.Enabled = True
        Me.FileWriter.Flush()
        Me.FileWriter.Close()
        mConn.Disconnect()
        btnConnetti.Text = TestiNs.TestiLoc.frmMain.Connetti
        lblStato.Text = TestiNs.TestiLoc.frmMain.StatoDisconnesso
    End Sub

    ''' <summary>
    ''' Starts the first read; each DataReceived and TimeOut handler below calls Receive again, so
    ''' reading continues until Disconnect.
    ''' </summary>
    Private Sub conn_Connected(ByVal sender As Object, ByVal e As EventArgs) Handles mConn.Connected
        btnConnetti.Text = TestiNs.TestiLoc.frmMain.Disconnetti
        lblStato.Text = TestiNs.TestiLoc.frmMain.StatoConnesso
        mConn.Receive()
    End Sub

    ''' <summary>
    ''' Each packet goes both to the log file and to the on-screen text box before the next read is
    ''' started.
    ''' </summary>
    Private Sub conn_DataReceived(ByVal sender As Object, ByVal e As DataEventArgs) Handles mConn.DataReceived
        Dim PacchettoRicevuto As String = e.Message
        FileWriter.Write(PacchettoRicevuto)
        txtRicezione.AppendText(PacchettoRicevuto)
        mConn.Receive()
    End Sub

    ''' <summary>
    ''' A connection error is logged and the session is torn down as if the user had disconnected.
    ''' </summary>
    Private Sub conn_Error(ByVal sender As Object, ByVal e As MsgEventArgs) Handles mConn.Error
        MainLog.WriteError(e.Message)
        chiudiDebug()
    End Sub

    Private Sub Conn_TimeOut(ByVal sender As Object, ByVal e As EventArgs) Handles mConn.TimeOut
        mConn.Receive()
    End Sub

#End Region   'Gestione Seriale per il debug 

#Region " Gestione Online "

    Private Sub mnuOnlineScaricaAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOnlineScaricaAll.Activate
        scarica(True)
    End Sub

    Private Sub mnuOnlineScarica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOnlineScarica.Activate
        scarica(False)
    End Sub

    ''' <summary>
    ''' Reads the target's configuration, asks for new credentials while the password is rejected,
    ''' then asks the user and, on confirmation, sends the project's configuration and restarts the
    ''' target.
    ''' </summary>
    Friend Sub scarica(ByVal All As Boolean)

        If ChiudiFinCorrente() = True Then Exit Sub ' Spazio per chiudere

        Dim Scaricareconfig As Boolean = False
        Dim frmRef As New frmProprietaProgetti
        Dim ConfTrovata As Boolean = False
        Dim ConfTrovataSenzaPassword As Boolean = False
        Dim MancaUtente As Boolean
        Dim user As String = PlcTWS.Sicurezza.User
        Dim pwd As String = PlcTWS.Sicurezza.Password
        ' Each pass deletes both temp files first, so any file found afterwards comes from this
        ' download; FileConfig ends the block pointing at the version file.
        Do
            MancaUtente = False
            Dim TempPath As String = System.IO.Path.GetTempPath
            Dim FileConfig As String = TempPath & Config.FILE_CONF_TWS
            If File.Exists(FileConfig) Then
                File.Delete(FileConfig)
            End If
            FileConfig = TempPath & Config.FILE_VERSION  ' serve solo per cancellare file copiato implicitamente
            If File.Exists(FileConfig) Then
                File.Delete(FileConfig)
            End If

            ' The program's send (BeginConfigToTWS) writes every file, so All sends what a plain send does.
            Config.OperazioniAsincrone.BeginConfigFromTWS(user, pwd)
            ' On error or cancel of the read, nothing is shown and nothing is sent.
            If Config.OperazioniAsincrone.ErrorOrCancel Then Exit Sub

            Select Case Config.OperazioniAsincrone.DownloadConfigResult
                Case AsyncOp.DownloadConfigEnum.OK
                    ConfTrovataSenzaPassword = True
                    ' If the version file arrived, its stored DownloadState feeds the comparison
                    ' dialog, and an unreadable file gives an empty state; otherwise the dialog is
                    ' initialized from the downloaded configuration file.
                    If File.Exists(FileConfig) Then
                        Try
                            PlcTWS.OldStatoDownload = _
                               UserSettingsBase.Restore(Of DownloadState)(FileConfig)
                        Catch ex As Exception
                            'Se il file è stato scaricato (perchè viene fatto in modo autonomo nel caso di iotarget)
                            'è praticamente certo di non averci i dati del progetto.
                            PlcTWS.OldStatoDownload = New DownloadState
                        End Try
                        frmRef.Init(PlcTWS, PlcTWS.OldStatoDownload)
                    Else
                        FileConfig = TempPath & Config.FILE_CONF_TWS
                        frmRef.Init(PlcTWS, FileConfig)
                        PlcTWS.OldStatoDownload = New DownloadState
                    End If
                    ' Deletes whichever file FileConfig points to at this moment: the version file
                    ' in the first branch, the configuration file in the second.
                    File.Delete(FileConfig)
                Case AsyncOp.DownloadConfigEnum.ConfigNonPresente
                    ConfTrovata = True
                    PlcTWS.OldStatoDownload = New DownloadState()
                ' A rejected password sets MancaUtente; any result not listed here leaves every
                ' flag False, so the loop ends and nothing is sent.
                Case AsyncOp.DownloadConfigEnum.ErrPassword
                    MancaUtente = True
            End Select
            ' New credentials are kept only in the local user and pwd for the following passes;
            ' PlcTWS.Sicurezza is not written here.
            If MancaUtente Then
                Dim Cambiopwd As New frmUtentePassword
                Cambiopwd.SetForm(user, pwd, "Utente o Password FTP non corretti!!")
                If Cambiopwd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    user = Cambiopwd.User : pwd = Cambiopwd.Password
                Else
                    Exit Sub
                End If
            Else
                Exit Do
            End If
        Loop While True
        ' ConfTrovata is set only by the ConfigNonPresente result, so this branch asks a Yes/No
        ' question, while an OK result shows the comparison dialog instead.
        If ConfTrovata Then
            If MsgBox(TestiNs.TestiLoc.frmMain.ConfigurazioneNonPresenteFormat(Res.CommonRes.PLCName) & vbCrLf & _
                    TestiNs.TestiLoc.frmMain.OnlineScarica2, _
                MsgBoxStyle.YesNo + MsgBoxStyle.Information, _
                TestiNs.TestiLoc.frmMain.OnlineScarica3) = MsgBoxResult.Yes Then
                Scaricareconfig = True
            End If
        ElseIf ConfTrovataSenzaPassword Then
            If frmRef.ShowDialog(Me) = Windows.Forms.DialogResult.Yes Then
                Scaricareconfig = True
            End If
        End If
        If Scaricareconfig Then
            ' Sends with the same credentials that succeeded in the read, then calls the restart
            ' menu handler directly with Nothing arguments.
            Config.OperazioniAsincrone.BeginConfigToTWS(user, pwd)
            If Config.OperazioniAsincrone.ErrorOrCancel Then Exit Sub
            mnuOnlineRestartTWS_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub mnuOnlineScaricaModuli_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOnlineScaricaModuli.Activate
        If ChiudiFinCorrente() = True Then Exit Sub ' Spazio per chiudere
        Config.OperazioniAsincrone.BeginScaricaConfigModuli()
    End Sub

    Private Sub mnuOnlineScaricaIsagraf_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOnlineScaricaIsagraf.Activate
        scaricaIsagraf()
    End Sub

    ''' <summary>
    ''' Copies Appli.x8m over ISA11 in the project folder before starting the transfer; without
    ''' Appli.x8m the user is asked to compile and nothing is sent.
    ''' </summary>
    Private Sub scaricaIsagraf()

        Dim cartella As String = System.IO.Path.GetDirectoryName(Me.mFileProgetto) & "\"
        If System.IO.File.Exists(cartella & "Appli.x8m") Then
            System.IO.File.Copy(cartella & "Appli.x8m", cartella & "ISA11", True)
            Config.OperazioniAsincrone.BeginScaricaIsagraf()
        Else
            MsgBox("File Appli.x8m non presente!" & vbNewLine & "Compilare i file Isagraf.", MsgBoxStyle.Information, Res.CommonRes.ZNET_Name)
        End If
    End Sub

    Private Sub mnuOnlineScaricaZIP_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOnlineScaricaZIP.Activate
        scaricaZIP()
    End Sub

    Private Sub scaricaZIP()
        Config.OperazioniAsincrone.BeginScaricaZIP()
    End Sub

#End Region   'Gestione Online 

#End Region   'Gestione Finestre And toolbar Progetto 

#Region " Scroll e Ridimensiona "

#Region " Pulsanti "

    ''' <summary>
    ''' Flows the module buttons in rows: button 0 keeps its position and each next one goes right
    ''' after the previous, with no gap, or starts a new row. With a panel width of 300, a margin of
    ''' 4, the previous button at Left 200 and width 60, a 50-wide button gives 260+50+4 = 314 &gt;
    ''' 300, so it moves to Left 4, below the previous button plus the margin.
    ''' </summary>
    Private Sub posizionaPulsanti()
        '       Pulsanti
        If mPulsanti.Count > 1 Then
            Dim Prec As Controlli.ButtonModulo
            Dim Attuale As Controlli.ButtonModulo
            Dim FinePrec As Integer
            pnlAlto.SuspendLayout()
            ' Positions depend on the previous button, so the loop must run in list order,
            ' starting at index 1.
            For pulsante As Integer = 1 To mPulsanti.Count - 1
                Attuale = mPulsanti.Item(pulsante)
                Prec = mPulsanti.Item(pulsante - 1)
                FinePrec = Prec.Left + Prec.Width
                If FinePrec + Attuale.Width + MARGINE_PULSANTI > pnlAlto.ClientSize.Width Then
                    Attuale.Left = MARGINE_PULSANTI
                    Attuale.Top = Prec.Top + Prec.Height + MARGINE_PULSANTI
                Else
                    Attuale.Left = FinePrec
                    Attuale.Top = Prec.Top
                End If
            Next
            pnlAlto.ResumeLayout()
        End If
    End Sub

    ''' <summary>
    ''' Every layout pass of the top panel, including resizes, reflows the buttons.
    ''' </summary>
    Private Sub pnlAlto_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles pnlAlto.Layout
        posizionaPulsanti()
    End Sub

#End Region   'Pulsanti 

#Region " Splitter "

    ''' <summary>
    ''' Moving any of the three splitters resizes the MDI children.
    ''' </summary>
    Private Sub splitter_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles SplitterV1.Move, SplitterO1.Move, SplitterO0.Move
        RidimensionaChildren()
    End Sub

    ''' <summary>
    ''' Snaps the splitter to whole rows of buttons, Altez pixels high. With a button height of 26,
    ''' a margin of 4 and pnlAlto.Top at 50, Altez is 30: e.Y = 120 gives (120+15)\30 = 4, so
    ''' 4*30+50+4 = 174; e.Y = 60 lies less than half a row below the panel top, becomes 30, and
    ''' gives 1*30+50+4 = 84. The result is also kept in mPosizioneSplitter.
    ''' </summary>
    Private Sub splitterO0_SplitterMoving(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitterO0.SplitterMoving
        Dim Altez As Integer = mPulsanteTWS.Height + MARGINE_PULSANTI
        Dim posMouse As Integer
        If e.Y - pnlAlto.Top < Altez \ 2 Then
            posMouse = Altez
        Else
            posMouse = e.Y
        End If
        posMouse += Altez \ 2
        mPosizioneSplitter = Altez * (posMouse \ Altez) + pnlAlto.Top + 4
        e.SplitY = mPosizioneSplitter
    End Sub

#End Region   'Splitter 

#End Region

#Region " Creazione Progetto "

#Region " Creazione pulsanti "

    ''' <summary>
    ''' Hides the three panels, then builds the add and delete menus and the first button only while
    ''' mPulsanteTWS is Nothing; because that button is created at the end of the block, the menus
    ''' are built once, while inizializzaModuli runs on every call.
    ''' </summary>
    Private Sub aggiungiPulsantiProgetto()
        visualizzaPannelloSx(False)
        visualizzaPannelloBasso(False)
        visualizzaPannelloAlto(False)
        If mPulsanteTWS Is Nothing Then
            Dim itens As Impostazioni = Config.ImpostazioniModuli
            For i As Integer = 0 To itens.ModuliMaster.Count - 1
                mnuAggiungiMaster.Items.Add(itens.ModuliMaster.Item(i).NomeTipo, AddressOf mnuAggiungiModuloMasterClick)
            Next
            itens = Nothing
            Dim Slave As MenuButtonItem = Nothing
            Dim m As Impostazioni = Config.ImpostazioniModuli
            For i As Integer = 0 To m.Moduli.Count - 1
                ' Slave modules are sorted into submenus by their Categoria letter.
                Select Case m.Moduli.Item(i).Categoria
                    Case "D"
                        Slave = mnuAggiungiModuloD
                    Case "A"
                        Slave = mnuAggiungiModuloA
                    Case "I"
                        Slave = mnuAggiungiModuloI
                    Case "O"
                        Slave = mnuAggiungiModuloOld
                End Select
                Slave.Items.Add(m.Moduli.Item(i).NomeTipo, AddressOf mnuAggiungiModuloClick)
            Next
            m = Nothing

            'gestione moduli utente

            Dim utenti As New MenuButtonItem(TestiNs.TestiLoc.frmMain.ModuliUtente)
            ' The user-module submenu lists Generico first, then each name from
            ' Config.NomiModuliUser; both handlers create a USER module named after the clicked
            ' item's text.
            mnuAggiungiModulo.Items.Add(utenti)
            utenti.Items.Add(TestiNs.TestiLoc.frmMain.Generico, AddressOf mnuAggiungiModuloGenericoClick)
            For i As Integer = 0 To Config.NomiModuliUser.Count - 1
                utenti.Items.Add(Config.NomiModuliUser(i), AddressOf mnuAggiungiModuloUserClick)
            Next
            ' CloneItem gives the context menu its own copy of the whole add-module tree.
            cmAggiungi.Items.AddRange(New ToolbarItemBase() {mnuAggiungiModulo.CloneItem})
            cmElimina.Items.Add(TestiNs.TestiLoc.frmMain.EliminaModulo, AddressOf mnuEliminaModulo1_Click)
            ' The first button holds no module and shows "0"; a double click opens the TWS window
            ' while its Modulo is Nothing, otherwise the master's window.
            mPulsanteTWS = New Controlli.ButtonModulo(Nothing)
            mPulsanteTWS.Text = "0"
            mPulsanti.Add(mPulsanteTWS)
            mPulsanteTWS.Left = MARGINE_PULSANTI
            mPulsanteTWS.Top = MARGINE_PULSANTI
            pnlAlto.Controls.Add(mPulsanteTWS)
        End If
        inizializzaModuli()
    End Sub

    ''' <summary>
    ''' The loop bound is read once, and each pass removes the current last module from PlcTWS and
    ''' then calls EliminaModulo, so the list empties from its end.
    ''' </summary>
    Private Sub togliModuli()
        'Non c'è tanto altro da fare
        'Rimozione personal toolbar
        With PlcTWS
            'pulsante cancellazione master NON rimosso
            If .IsRTU Then
                EliminaModuloRTU()
                ' A Z_RTU_FULL target has its RTU module removed twice.
                If .Target = TWS.TargetType.Z_RTU_FULL Then EliminaModuloRTU()
            End If
            For i As Integer = 0 To .Moduli.Count - 1
                .EliminaModulo(.Moduli(.Moduli.Count - 1))
                'pulsante eliminare modulo rimosso mentre le voci ancora presenti (dopo la rimozione degli eventi
                'che gestiscono la OK rimangono)
                EliminaModulo()
            Next
        End With
    End Sub

#End Region   'Creazione pulsanti 

#Region " Add Modulo "

    'Aggiunta generica di modulo (slave)
    Private Sub mnuAggiungiModuloClick(ByVal sender As Object, ByVal e As EventArgs)

        ' The settings are looked up by the clicked item's text, and the module is added with an
        ' empty name; any failure is only logged, and AggiornaModuli runs in every case.
        Try
            Dim itemMenu As MenuItemBase = CType(sender, MenuItemBase)
            Dim impostazModulo As ImpostazioniModulo = Config.ImpostazioniModuli.GetImpostazioniModulo(itemMenu.Text)
            Dim mod1 As Moduli.Modulo = PlcTWS.AggiungiModulo( _
                    impostazModulo.Tipo, impostazModulo.Versione, "")
            AggiungiModulo(mod1)
        Catch ex As Exception
            MainLog.WriteError(ex.Message)
        End Try
        AggiornaModuli()
    End Sub

    'Aggiunta modulo master
    Private Sub mnuAggiungiModuloMasterClick(ByVal sender As Object, ByVal e As EventArgs)
        ' The new master replaces PlcTWS.ModuloMaster before its button is added.
        Try
            Dim itemMenu As MenuItemBase = CType(sender, MenuItemBase)
            Dim mod1 As Moduli.Modulo = Config.ImpostazioniModuli.GetNewModuloMaster( _
                        Config.ImpostazioniModuli.GetImpostazioniModuloMaster(itemMenu.Text).Tipo)
            PlcTWS.ModuloMaster = mod1
            aggiungiModuloMaster(mod1)
        Catch ex As Exception
            MainLog.WriteError(ex.Message)
        End Try
        AggiornaModuli()
    End Sub

    'Creazione modulo utente
    Private Sub mnuAggiungiModuloUserClick(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim mod1 As Moduli.Modulo = PlcTWS.AggiungiModulo( _
                 Config.TipoModulo.USER, 0, CType(sender, MenuItemBase).Text)
            AggiungiModulo(mod1)
        Catch ex As Exception
            MainLog.WriteError(ex.Message)
        End Try
        AggiornaModuli()
    End Sub

    'creazione modulo utente generic
    Private Sub mnuAggiungiModuloGenericoClick(ByVal sender As Object, ByVal e As EventArgs)
        ' Same body as the user handler; the name passed is the localized Generico item text.
        Try
            Dim mod1 As Moduli.Modulo = PlcTWS.AggiungiModulo( _
                 Config.TipoModulo.USER, 0, CType(sender, MenuItemBase).Text)
            AggiungiModulo(mod1)
        Catch ex As Exception
            MainLog.WriteError(ex.Message)
        End Try
        AggiornaModuli()
    End Sub

    Private Sub pulsanteTWS_Click(ByVal sender As Object) Handles mPulsanteTWS.DoppioClick
        If mPulsanteTWS.Modulo Is Nothing Then
            apriFinestra(ElencoFinestre.TWS)
        Else
            apriFinestraModuloMaster(mPulsanteTWS.Modulo)
        End If
    End Sub

    ''' <summary>
    ''' The variables window is closed first, then the master is cleared from the project and from
    ''' the buttons.
    ''' </summary>
    Private Sub mnuEliminaModuloMaster_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEliminaMaster.Activate
        ChiudiFinestraVariabili()
        PlcTWS.ModuloMaster = Nothing
        EliminaModuloMaster()
        AggiornaModuli()
    End Sub

    Private Sub mnuEliminaModulo_Click(ByVal sender As Object, ByVal e As EventArgs)

        ' Devo eliminare il modulo corretto
        Dim Men As MenuButtonItem = CType(sender, MenuButtonItem)
        ' The clicked item's position within its parent menu is used as the index into
        ' PlcTWS.Moduli, so those menu items must stay in module order.
        PlcTWS.EliminaModulo(PlcTWS.Moduli(Men.Parent.Items.IndexOf(Men)))
        ChiudiFinestraVariabili()
        EliminaModulo()
        AggiornaModuli()
    End Sub

    ''' <summary>
    ''' Deletes mModuloSelezionato, the module chosen through the context menu built in
    ''' aggiungiPulsantiProgetto.
    ''' </summary>
    Private Sub mnuEliminaModulo1_Click(ByVal sender As Object, ByVal e As EventArgs)
        PlcTWS.EliminaModulo(mModuloSelezionato)
        ChiudiFinCorrente()
        EliminaModulo()
        AggiornaModuli()
    End Sub

    Private Sub mnuSpostaAvanti_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSpostaAvanti.Activate
        ' The active control must be a module button. Remove followed by Insert at the old index
        ' plus 1 moves the module one place later: with A, B, C and B at 1, removal gives A, C and
        ' insertion at 2 gives A, C, B.
        Dim mod1 As Moduli.Modulo = CType(Me.ActiveControl, Controlli.ButtonModulo).Modulo
        Dim index As Integer = mod1.Index + 1
        PlcTWS.Moduli.Remove(mod1)
        PlcTWS.Moduli.Insert(index, mod1)
        If PlcTWS.Opzioni.IsDataRecorder Then
            ' Swaps the two module numbers in the data-recorder channels; in the example, rows
            ' with 2 become 1 and rows with 1 become 2.
            For Each riga As DataRec.DataRecDS.ChannelsRow In PlcTWS.DR.Tabelle.Channels
                If riga.ModuleNumber = index Then
                    riga.ModuleNumber = index - 1
                ElseIf riga.ModuleNumber = index - 1 Then
                    riga.ModuleNumber = index
                End If
            Next
        End If
        AggiornaModuli()
    End Sub

    Private Sub mnuSpostaIndietro_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSpostaIndietro.Activate
        Dim mod1 As Moduli.Modulo = CType(Me.ActiveControl, Controlli.ButtonModulo).Modulo
        ' Moving back: B at 1 gives index 0, so A, C becomes B, A, C, and channels for modules 0
        ' and 1 swap their numbers.
        Dim index As Integer = mod1.Index - 1
        PlcTWS.Moduli.Remove(mod1)
        PlcTWS.Moduli.Insert(index, mod1)
        If PlcTWS.Opzioni.IsDataRecorder Then
            For Each riga As DataRec.DataRecDS.ChannelsRow In PlcTWS.DR.Tabelle.Channels
                If riga.ModuleNumber = index Then
                    riga.ModuleNumber = index + 1
                ElseIf riga.ModuleNumber = index + 1 Then
                    riga.ModuleNumber = index
                End If
            Next
        End If
        AggiornaModuli()
    End Sub

    ''' <summary>
    ''' A double click on a module button opens that module's window.
    ''' </summary>
    Private Sub moduliDoppioClick(ByVal sender As Object)
        apriFinestraModulo(CType(sender, Controlli.ButtonModulo).Modulo)
    End Sub

#End Region

#End Region   'Creazione Progetto 

#Region " Drag Drop "

    Private Sub moduliDragDrop(ByVal sender As Object, ByVal e As DragEventArgs)
        Dim DroppedButton As Controlli.ButtonModulo = CType(sender, Controlli.ButtonModulo)
        ' The button is read back under its type's full name, the format under which DoDragDrop in
        ' ModuliStartDrag stores a plain object.
        Dim DraggedButton As Controlli.ButtonModulo = CType(e.Data.GetData(sender.GetType.ToString), Controlli.ButtonModulo)
        Dim drg As Moduli.Modulo = DraggedButton.Modulo
        Dim OldIndex As Integer = drg.Index
        Dim NewIndex As Integer = DroppedButton.Modulo.Index
        If NewIndex = OldIndex Then Exit Sub
        PlcTWS.Moduli.Remove(drg)
        PlcTWS.Moduli.Insert(NewIndex, drg)
        If PlcTWS.Opzioni.IsDataRecorder Then
            Dim rg As DataRec.DataRecDS.ChannelsRow
            ' Moving earlier, for example from 3 to 1: rows of module 3 become 1, rows of 1 and 2
            ' shift up to 2 and 3, and the empty branch leaves rows above OldIndex as they are.
            If NewIndex < OldIndex Then
                For Each riga As DataRec.DataRecDS.ChannelsRow In PlcTWS.DR.Tabelle.Channels
                    If riga.ModuleNumber = OldIndex Then
                        riga.ModuleNumber = NewIndex
                    ElseIf riga.ModuleNumber >= OldIndex Then
                    ElseIf riga.ModuleNumber >= NewIndex Then
                        rg = riga
                        rg.ModuleNumber = rg.ModuleNumber + 1
                    End If
                Next
            Else
                ' Moving later, for example from 1 to 3: rows of module 1 become 3, rows of 2 and
                ' 3 shift down to 1 and 2, and rows below OldIndex stay unchanged.
                For Each riga As DataRec.DataRecDS.ChannelsRow In PlcTWS.DR.Tabelle.Channels
                    If riga.ModuleNumber = OldIndex Then
                        riga.ModuleNumber = NewIndex
                    ElseIf riga.ModuleNumber <= OldIndex Then
                    ElseIf riga.ModuleNumber <= NewIndex Then
                        rg = riga
                        rg.ModuleNumber = rg.ModuleNumber - 1
                    End If
                Next
            End If
        End If
        AggiornaModuli()
    End Sub

    Private Sub ModuliStartDrag(ByVal puls As Controlli.ButtonModulo)
        ' The button itself is the drag data that moduliDragDrop reads.
        puls.DoDragDrop(puls, DragDropEffects.Move)
    End Sub

    Private Sub ModuliDragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        ' Any control using this handler accepts the drag as a move, with no check of the data.
        e.Effect = DragDropEffects.Move
    End Sub

#End Region   'Drag Drop 

End Class

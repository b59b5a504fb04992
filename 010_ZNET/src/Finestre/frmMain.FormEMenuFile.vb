' Runs the main window's start-up and shutdown and its File commands. On load it builds the
' tree-view image lists, sets pane padding and menu state, loads recent files and opens a project
' path given on the command line. On closing it tries to close the current control and then the
' project, and may cancel the shutdown. Toolbar buttons mostly forward to menu items through
' PerformClick, so each command's logic lives in one menu handler. The handlers share
' mFileProgetto as the current project path and go through apriProgetto, chiudiProgetto and
' salvaProgetto. The new-project and save-as commands copy wizard values or project files before
' saving to that path.
Imports Landador
Imports Landador.IO
Imports Landador.Background
Imports Landador.DriverIO
Imports Landador.Extensions
Imports Landador.Utils
Imports System.ComponentModel
Imports ZNET.Common
Imports ZNET.NItemView
Imports ZNET.Zip
Imports System.Xml.XPath


Namespace Finestre
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Implements IAggiornaModuli

    Private WithEvents nb As TD.Eyefinder.NavigationBar
    Private WithEvents npHW As TD.Eyefinder.NavigationPane

    ''' <summary>
    ''' Shared by every frmMain instance, so the update check in frmMain_Shown runs at most once per
    ''' process, and only once Config.CheckUpdate is True.
    ''' </summary>
    Private Shared mUpdateVerificato As Boolean

    Private EventHandlerFileRecenti As New EventHandler(AddressOf miFileRecentiClick)
    Private mPulsanti As New List(Of Controlli.ButtonModulo)
    Private WithEvents mStato As New Landador.Background.Stato
    ''' <summary>
    ''' Tells frmMain_Closing whether the project-closing steps must run before the window may
    ''' close.
    ''' </summary>
    Private mIsProgettoAperto As Boolean = False
    ''' <summary>
    ''' Path of the current project file. Save writes to it and Save As reads its folder as the copy
    ''' source; it is reset to empty when the new-project wizard is cancelled.
    ''' </summary>
    Private mFileProgetto As String = String.Empty
    Private mShowNoConfirm As Boolean = False

    'Inserito per fixare bug quando apro nuovo progetto e aggiungo nuova variabile da Variabile
    'Sono in FWCSV.getNomeFileAccounts
    Friend Shared IsNuovoProgetto As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The timer runs while the window is open. frmMain_Closing stops it and starts it again
        ' whenever the close is cancelled.
        Timer1Secondo.Start()
        Me.Icon = Res.CommonRes.IconZNET

        miAiutoAbout.Text &= Landador.Configurazione.App.Descrizione & " ..."

        caricaIconeTV()
        ' Index 8 is the ninth image added by caricaIconeTV ("Telecontrollo": INI 0, Cartella 1, …
        ' FunzioniAutomazione 7, Telecontrollo 8). So caricaIconeTV must run first, and its order
        ' must not change. If an earlier icon is Nothing, AddIconToImageList skips it and index 8
        ' shifts to a different image.
        miProgettoTelecontrollo.Image = IconeTV.Images(8)
        impostazioniMenuVuoto()
        caricaFileRecenti()

        impostaPaddingTV()

        ' The filter is a wildcard pattern: "*" followed by the ZNET_EXT_DR extension.
        fsw.Filter = "*" & Res.CommonRes.ZNET_EXT_DR

        ' Argument 0 is the executable path, so argument 1 is the first user argument. The path is
        ' recorded even when the file is missing, but the project is opened only if the file
        ' exists.
        If Environment.GetCommandLineArgs().Length > 1 Then
            Dim strFile As String = Environment.GetCommandLineArgs()(1)
            mFileProgetto = strFile
            If IO.File.Exists(strFile) Then apriProgetto(strFile)
        End If

    End Sub

    ''' <summary>
    ''' Closing order: stop the timer, try to close the current control, then the project, then save
    ''' recent files and global settings. A True result from chiudiControlloCorrente aborts the
    ''' close at once, with the same convention as miFileChiudi_Click.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Timer1Secondo.Stop()

        If mIsProgettoAperto Then
            If chiudiControlloCorrente() Then
                e.Cancel = True
                Timer1Secondo.Start()
                Exit Sub
            Else
                ' A failed chiudiProgetto cancels the close but does not exit. Recent files and
                ' global settings are still saved below, and the timer is restarted at the end.
                If Not chiudiProgetto() Then
                    e.Cancel = True
                End If
            End If
        End If

        ' Reached both when the window really closes and when chiudiProgetto cancelled it, so
        ' settings are written on every such attempt.
        salvaFileRecenti()
        Config.SalvaImpostazioniGlobali()
        If e.Cancel Then Timer1Secondo.Start()
    End Sub

    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If Not mUpdateVerificato Then
            If Config.CheckUpdate Then
                Me.checkUpdate(False)
                mUpdateVerificato = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills both image lists with the same keys in the same order, so a key or an index names the
    ''' same picture in either list at its own size. Clearing first keeps repeated calls from adding
    ''' duplicate keys.
    ''' </summary>
    Private Sub caricaIconeTV()

        IconeTV.Images.Clear()

        AddIconToImageList(IconeTV, "INI", Icons.Inifile_02)
        AddIconToImageList(IconeTV, "Cartella", Icons.FolderClosed_01)
        AddIconToImageList(IconeTV, "Hardware", Icons.Card_01)
        AddIconToImageList(IconeTV, "OPCServer", Res.CommonRes.IconOpcServer)

        AddIconToImageList(IconeTV, "Allarme", Risorse.IconeTV.Allarme)
        AddIconToImageList(IconeTV, "AllarmiEventi", Risorse.IconeTV.AllarmiEventi)
        AddIconToImageList(IconeTV, "CPU", Risorse.IconeTV.CPU)
        AddIconToImageList(IconeTV, "FunzioniAutomazione", Risorse.IconeTV.FunzioniAutomazione)
        AddIconToImageList(IconeTV, "Telecontrollo", Risorse.IconeTV.Telecontrollo)
        ' ComandiSMS and StatiSMS reuse the Telecontrollo picture under their own keys, so nodes
        ' can refer to them by their own key.
        AddIconToImageList(IconeTV, "ComandiSMS", Risorse.IconeTV.Telecontrollo)
        AddIconToImageList(IconeTV, "StatiSMS", Risorse.IconeTV.Telecontrollo)
        AddIconToImageList(IconeTV, "IO", Risorse.IconeTV.IO)
        AddIconToImageList(IconeTV, "LogDati", Risorse.IconeTV.LogDati)
        AddIconToImageList(IconeTV, "Variabili_IO", Risorse.IconeTV.Variabili_IO)
        AddIconToImageList(IconeTV, "Variabili", Risorse.IconeTV.Variabili)
        AddIconToImageList(IconeTV, "Variabili_PLC", Risorse.IconeTV.Variabili_PLC)
        AddIconToImageList(IconeTV, "Variabili_Trend", Risorse.IconeTV.Variabili_Trend)

        AddIconToImageList(IconeTV, "VarsINI", Risorse.IconeTV.VarINI)
        AddIconToImageList(IconeTV, "uRTU_Download", Icons.Download_01)
        AddIconToImageList(IconeTV, "uRTU_ModemON", Icons.Ras_02)
        AddIconToImageList(IconeTV, "uRTU_ModemOFF", Icons.Ras_05)


        AddIconToImageList(IconeTV, "DR_Canali", Risorse.IconeTV.DR_Canali)
        AddIconToImageList(IconeTV, "DR_CanaliCalcolati", Risorse.IconeTV.DR_CanaliCalcolati)
        AddIconToImageList(IconeTV, "DR_RiepilogoAllarmi", Risorse.IconeTV.DR_RiepilogoAllarmi)
        AddIconToImageList(IconeTV, "DR_Udm", Risorse.IconeTV.DR_Udm)
        AddIconToImageList(IconeTV, "DR_Passa", Risorse.IconeTV.DR_Passa)
        AddIconToImageList(IconeTV, "Variabili_S7", Risorse.IconeTV.Variabili_S7)

        IconeTV32.Images.Clear()

        AddIconToImageList(IconeTV32, "INI", Icons.Inifile_02)
        AddIconToImageList(IconeTV32, "Cartella", Icons.FolderClosed_01)
        AddIconToImageList(IconeTV32, "Hardware", Icons.Card_01)
        AddIconToImageList(IconeTV32, "OPCServer", Res.CommonRes.IconOpcServer)

        AddIconToImageList(IconeTV32, "Allarme", Risorse.IconeTV.Allarme)
        AddIconToImageList(IconeTV32, "AllarmiEventi", Risorse.IconeTV.AllarmiEventi)
        AddIconToImageList(IconeTV32, "CPU", Risorse.IconeTV.CPU)
        AddIconToImageList(IconeTV32, "FunzioniAutomazione", Risorse.IconeTV.FunzioniAutomazione)
        AddIconToImageList(IconeTV32, "Telecontrollo", Risorse.IconeTV.Telecontrollo)
        AddIconToImageList(IconeTV32, "ComandiSMS", Risorse.IconeTV.Telecontrollo)
        AddIconToImageList(IconeTV32, "StatiSMS", Risorse.IconeTV.Telecontrollo)
        AddIconToImageList(IconeTV32, "IO", Risorse.IconeTV.IO)
        AddIconToImageList(IconeTV32, "LogDati", Risorse.IconeTV.LogDati)
        AddIconToImageList(IconeTV32, "Variabili_IO", Risorse.IconeTV.Variabili_IO)
        AddIconToImageList(IconeTV32, "Variabili", Risorse.IconeTV.Variabili)
        AddIconToImageList(IconeTV32, "Variabili_PLC", Risorse.IconeTV.Variabili_PLC)
        AddIconToImageList(IconeTV32, "Variabili_Trend", Risorse.IconeTV.Variabili_Trend)

        AddIconToImageList(IconeTV32, "VarsINI", Risorse.IconeTV.VarINI)
        AddIconToImageList(IconeTV32, "uRTU_Download", Icons.Download_01)
        AddIconToImageList(IconeTV32, "uRTU_ModemON", Icons.Ras_02)
        AddIconToImageList(IconeTV32, "uRTU_ModemOFF", Icons.Ras_05)


        AddIconToImageList(IconeTV32, "DR_Canali", Risorse.IconeTV.DR_Canali)
        AddIconToImageList(IconeTV32, "DR_CanaliCalcolati", Risorse.IconeTV.DR_CanaliCalcolati)
        AddIconToImageList(IconeTV32, "DR_RiepilogoAllarmi", Risorse.IconeTV.DR_RiepilogoAllarmi)
        AddIconToImageList(IconeTV32, "DR_Udm", Risorse.IconeTV.DR_Udm)
        AddIconToImageList(IconeTV32, "DR_Passa", Risorse.IconeTV.DR_Passa)
        AddIconToImageList(IconeTV32, "Variabili_S7", Risorse.IconeTV.Variabili_S7)

    End Sub

    ''' <summary>
    ''' Gives every pane of nb the window background and a 10-pixel top padding, and gives all four
    ''' trees tvFile's item height of 20. The For Each casts each child of nb to NavigationPane, so
    ''' nb must contain only panes.
    ''' </summary>
    Private Sub impostaPaddingTV()

        For Each np As TD.Eyefinder.NavigationPane In nb.Controls
            np.BackColor = SystemColors.Window
            np.Padding = New Padding(0, 10, 0, 0)
        Next

        tvFile.ItemHeight = 20
        tvHW.ItemHeight = tvFile.ItemHeight
        tvTelecontrollo.ItemHeight = tvFile.ItemHeight
        tvVariabili.ItemHeight = tvFile.ItemHeight

    End Sub

    ''' <summary>
    ''' Returns without adding anything when either argument is Nothing, which shifts the index of
    ''' every later image. The Icon(icon, size) constructor picks the version of the icon closest to
    ''' the list's ImageSize.
    ''' </summary>
    Public Shared Sub AddIconToImageList(ByVal il As ImageList, ByVal key As String, ByVal icon As System.Drawing.Icon)
        If icon Is Nothing OrElse il Is Nothing Then Exit Sub
        il.Images.Add(key, New Icon(icon, il.ImageSize))
    End Sub
#Region " tb_Click "

    ''' <summary>
    ''' The four file buttons forward to their menu items and leave. The three panel buttons pass
    ''' the inverse of their current Checked state to the matching visualizzaPannello method. The
    ''' remaining buttons forward to their menu items.
    ''' </summary>
    Private Sub tb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbProgetto.Click, _
                                                                                             tbTree.Click, _
                                                                                             tbWatch.Click, _
                                                                                             tbEsci.Click, _
                                                                                             tbGuida.Click, _
                                                                                             tbNuovo.Click, _
                                                                                             tbApri.Click, _
                                                                                             tbSalva.Click, _
                                                                                             tbChiudi.Click, _
                                                                                             tbConfigToTWS.Click, _
                                                                                             tbCompilaProgetto.Click
        If sender Is Me.tbNuovo Then
            miFileNuovo.PerformClick()
            Exit Sub
        ElseIf sender Is Me.tbApri Then
            miFileApri.PerformClick()
            Exit Sub
        ElseIf sender Is tbSalva Then
            miFileSalva.PerformClick()
            Exit Sub
        ElseIf sender Is Me.tbChiudi Then
            miFileChiudi.PerformClick()
            Exit Sub

        ElseIf sender Is Me.tbTree Then
            visualizzaPannelloSx(Not tbTree.Checked)
        ElseIf sender Is Me.tbWatch Then
            visualizzaPannelloBasso(Not tbWatch.Checked)
        ElseIf sender Is Me.tbProgetto Then
            visualizzaPannelloAlto(Not tbProgetto.Checked)

        ElseIf sender Is Me.tbConfigToTWS Then
            miOnlineConfigToTWS.PerformClick()
        ElseIf sender Is Me.tbEsci Then
            miFileEsci.PerformClick()

        ElseIf sender Is Me.tbGuida Then
            miAiutoGuida.PerformClick()

        ElseIf sender Is Me.tbCompilaProgetto Then
            miOnlineCompilaProgetto.PerformClick()
        End If
    End Sub

#End Region


#Region " miFile_Click "

    Private Sub miFileEsci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFileEsci.Click
        Close()
    End Sub

    Private Sub miFileNuovo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFileNuovo.Click
        ' The wizard receives the main log. After OK, both the wizard and its FileName are handed
        ' to apriProgetto.
        Dim nuovo As New frmNuovoProgettoWiz(modMain.MainLog)

        If nuovo.ShowDialog() = Windows.Forms.DialogResult.OK Then
            apriProgetto(nuovo.FileName, nuovo)

            ' The wizard's connection fields are copied into PlcTWS only when PlcTWS is set after
            ' opening. Otherwise mFileProgetto keeps its previous value.
            If modMain.PlcTWS IsNot Nothing Then
                mFileProgetto = nuovo.FileName

                With modMain.PlcTWS
                    .Target = nuovo.Target
                    ' There are three layouts. TWS4 targets read the "4" fields of pgSetting4, the
                    ' page the wizard shows them: MiniRTU uses serial transfer, the others FTP/HTTP.
                    ' Everything else fills ParametriTws5.
                    If .IsTWS4_Family Then
                        If .IsMiniRTU Then
                            .IndirizzoTCP = nuovo.txtIndirizzoTCP4.Text
                            .ConnIndirizzoTCP = .IndirizzoTCP
                            ' Integer.Parse throws on empty or non-numeric text, so every timeout
                            ' field must hold a whole number when the wizard returns OK.
                            .TimeoutTCP = Integer.Parse(nuovo.txtTimeoutTCP4.Text)

                            .ParametriStraton.FileTransferProtocol = StratonProperties.FileTransferProtocolType.FTPSerial
                            .ParametriStraton.WebRootUser = nuovo.txtUser4.Text
                            .ParametriStraton.WebRootPassword = nuovo.txtPassword4.Text
                            .ParametriStraton.WebServerProtocol = StratonProperties.WebServerProtocolType.Serial

                            .ConnUser = .ParametriStraton.WebRootUser
                            .ConnPassword = .ParametriStraton.WebRootPassword


                            ' CInt of a missing selection (Nothing) gives 0, so an unselected
                            ' baud-rate combo stores 0 rather than failing.
                            .Serials(1).BaudRate = CInt(nuovo.cmbBaudRate4.SelectedItem)
                            .Serials(1).RequestTimeout = Integer.Parse(nuovo.txtTimeout4.Text)
                        Else
                            .IndirizzoTCP = nuovo.txtIndirizzoTCP4.Text
                            .ConnIndirizzoTCP = .IndirizzoTCP
                            .TimeoutTCP = Integer.Parse(nuovo.txtTimeoutTCP4.Text)

                            .ParametriStraton.FileTransferProtocol = StratonProperties.FileTransferProtocolType.Ftp
                            ' FTP is the default transfer protocol, replaced by SFTP when the
                            ' target is RT or has CyberSec.
                            If .IsRT OrElse .HasCyberSec Then
                                .ParametriStraton.FileTransferProtocol = StratonProperties.FileTransferProtocolType.SFTP
                            End If

                            .ParametriStraton.WebServerProtocol = StratonProperties.WebServerProtocolType.Http 'Default (è Ftp, base TCP; se deve usare Serial, devo come via sopra) 
                            .ParametriStraton.FtpUser = nuovo.txtUser4.Text
                            .ParametriStraton.FtpPassword = nuovo.txtPassword4.Text

                            ' The combo index is cast straight to TWS.FtpProtocol, so the combo's
                            ' item order must match the enum's numeric values. The same rule holds
                            ' for cmbHttpProtocol and Http.HttpProtocol below.
                            .ConnFtpProtocol = CType(nuovo.cmbFtpPrococol.SelectedIndex, TWS.FtpProtocol)
                            .ConnFtpPort = nuovo.txtFtpPort.IntegerValue
                            .ConnUser = .ParametriStraton.FtpUser
                            .ConnPassword = .ParametriStraton.FtpPassword
                            ' The one chosen port is stored in FtpPort only for plain Ftp. Any
                            ' other protocol stores it in SftpPort, and the other port field keeps
                            ' its previous value.
                            If .ConnFtpProtocol = TWS.FtpProtocol.Ftp Then
                                .ParametriStraton.FtpPort = .ConnFtpPort
                            Else
                                .ParametriStraton.SftpPort = .ConnFtpPort
                            End If

                            .ConnHttpProtocol = CType(nuovo.cmbHttpProtocol.SelectedIndex, Http.HttpProtocol)
                            ' Decimal.ToInt32 drops any fractional part of the spinner value, e.g.
                            ' 8080.7 becomes 8080.
                            .ConnHttpPort = Decimal.ToInt32(nuovo.txtHttpPort.Value)
                            If .ConnHttpProtocol = Http.HttpProtocol.Http Then
                                .ParametriStraton.WebServerHttpUserPort = .ConnHttpPort
                            Else
                                .ParametriStraton.WebServerHttpsPort = .ConnHttpPort
                            End If

                            .Serials(1).BaudRate = CInt(nuovo.cmbBaudRate4.SelectedItem)
                            .Serials(1).RequestTimeout = Integer.Parse(nuovo.txtTimeout4.Text)
                        End If
                    Else
                        .IndirizzoTCP = nuovo.txtIndirizzoTCP.Text
                        .ConnIndirizzoTCP = .IndirizzoTCP
                        .TimeoutTCP = Integer.Parse(nuovo.txtTimeoutTCP.Text)

                        .ParametriTws5.AdminUser = nuovo.txtUser.Text
                        .ParametriTws5.AdminPassword = nuovo.txtPassword.Text
                        .ConnUser = .ParametriTws5.AdminUser
                        .ConnPassword = .ParametriTws5.AdminPassword

                        .Serials(1).BaudRate = CInt(nuovo.cmbBaudRate.SelectedItem)
                        .Serials(1).RequestTimeout = Integer.Parse(nuovo.txtTimeout.Text)
                    End If

                    ' PlcTWS is handed to Config.OperazioniAsincrone before the first save.
                    Config.OperazioniAsincrone.TWS = modMain.PlcTWS
                    modMain.MainLog.WriteInfo(TestiNs.TestiLoc.frmMain.ProgettoCreato)
                    ' This first save writes the wizard settings before any scan or COM dialog
                    ' runs, so they are on disk even if those dialogs are cancelled.
                    Me.salvaProgetto(mFileProgetto)

                    Select Case .TipoProgetto
                        Case Config.TipiProgetto.ZNET
                            ' For ZNET projects the scan choice picks the next step: nothing, the
                            ' offline insertion wizard, or a bus scan. After an OK bus scan, TWS
                            ' is restarted unless frmTrovaModuli reports EsciSenzaFareNulla.
                            Select Case nuovo.Scansione
                                Case frmNuovoProgettoWiz.TipoScansione.Nessuna
                                    ' Continua
                                Case frmNuovoProgettoWiz.TipoScansione.InserimentoOffline
                                    Dim frmS As New frmStartWiz
                                    frmS.ShowDialog()
                                Case frmNuovoProgettoWiz.TipoScansione.ScansioneBus
                                    Dim frmMod As New frmTrovaModuli
                                    If frmMod.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                                        If Not frmMod.EsciSenzaFareNulla Then
                                            onlineRestartTWS()
                                        End If
                                    End If


                            End Select

                        Case Config.TipiProgetto.ZNETIO
                            ' For ZNETIO projects, COM setup and module search repeat until the
                            ' search dialog returns OK. Cancelling the COM dialog also leaves the
                            ' loop. Using disposes each dialog on every pass, including when Exit
                            ' Do jumps out.
                            Do
                                Using frmCom As New frmSetCOM(modMain.PlcTWS)
                                    If frmCom.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Do
                                End Using
                                Using frmTrova As New frmTrovaModuli(True)
                                    If frmTrova.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Exit Do
                                End Using
                            Loop
                    End Select

                End With

                ' Salvo sempre così aggiorna TempoCreazione del Progetto
                Me.salvaProgetto(mFileProgetto)

            End If

        Else
            ' Cancelling the wizard clears the current path, so a following Save has no file to
            ' target.
            mFileProgetto = String.Empty
        End If
    End Sub

    Private Sub miFileApri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFileApri.Click

        Dim dlgOpen As New OpenFileDialog
        With dlgOpen
            .CheckFileExists = True

            .Title = TestiNs.TestiLoc.frmMain.ApriProgetto
            .InitialDirectory = Config.CartellaProgetti
            .FileName = String.Empty

            Dim i As Integer, tmp As String = String.Empty
            ' Builds "*ext;" for each extension and then drops the last semicolon, e.g. extensions
            ' ".a" and ".b" give "*.a;*.b". At least one extension is required, otherwise
            ' Substring is called with length -1 and throws.
            For i = 0 To AppRes2.EXT_PROGETTO.Length - 1
                tmp &= ("*" & AppRes2.EXT_PROGETTO(i) & ";")
            Next

            tmp = tmp.Substring(0, tmp.Length - 1)

            ' The filter has a single "description (patterns)|patterns" entry, so FilterIndex 1
            ' selects it.
            Dim str As String = Testi.TestiComuni.Progetto & " " & AppRes2.NOME_TIPO_PROGETTO(0) & " (" & tmp & ")|" & tmp

            .Filter = str
            .DefaultExt = AppRes2.EXT_PROGETTO(0)
            .FilterIndex = 1
            .AddExtension = True

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The path is stored only after apriProgetto has run, whereas frmMain_Load stores
                ' it before opening.
                apriProgetto(.FileName)
                mFileProgetto = .FileName
            End If

        End With
        dlgOpen = Nothing

    End Sub
    Private Sub miFileApriZTWS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFileApriZTWS.Click

        Dim frm As New frmApriDaTarget

        If frm.ShowDialog() = DialogResult.OK Then
            ' An OK result with an empty or whitespace-only file name opens nothing and leaves
            ' mFileProgetto unchanged.
            If frm.FileName.IsNotEmptyOrWhiteSpace Then
                apriProgetto(frm.FileName)
                mFileProgetto = frm.FileName
            End If
        End If

    End Sub
    Private Sub miFileChiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFileChiudi.Click
        ' A True result from chiudiControlloCorrente means the close was refused, so the project
        ' stays open.
        If chiudiControlloCorrente() Then Exit Sub
        chiudiProgetto()
    End Sub

    Private Sub miFileSalva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFileSalva.Click
        salvaProgetto(mFileProgetto)
    End Sub

    ''' <summary>
    ''' Save As copies every file and every top-level subfolder of the current project folder into a
    ''' new folder named after the new project. It then points mFileProgetto at the copy, renames
    ''' the project option, saves the project, and for TWS4 targets rebuilds the W5L file.
    ''' </summary>
    Private Sub miFileSalvaConNome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miFileSalvaConNome.Click
        Dim dlgSalva As New frmSalvaConNome(modMain.MainLog)

        If dlgSalva.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim nomeProgetto As String = IO.Path.GetFileNameWithoutExtension(Me.mFileProgetto)
            Dim nomeNuovoProgetto As String = IO.Path.GetFileNameWithoutExtension(dlgSalva.FileName)

            modMain.MainLog.WriteInfo(TestiNs.TestiLoc.frmMain.CopiaProgettoInCorso)

            ' Lets the "copy in progress" log message paint before the copy, which blocks the UI
            ' thread.
            Application.DoEvents()

            Dim files() As String = IO.Directory.GetFiles(IO.Path.GetDirectoryName(mFileProgetto))
            Dim file As String
            Dim cartBaseDest, cartellaBaseDest As String

            ' Example: with FileName "C:\P\nnn", the folder name is "C:\P" and the new name is
            ' "nnn", giving "C:\P\nnn\". This folder must already exist, because File.Copy does
            ' not create directories.
            cartBaseDest = IO.Path.GetDirectoryName(dlgSalva.FileName) & "\" & nomeNuovoProgetto & "\"

            For Each file In files
                'copio tutti i file rinominando il progetto, es. mmm.wiz -> nnn.wiz
                'copio altri file senza rinominare, es. creasz.prp 
                If IO.Path.GetFileNameWithoutExtension(file) = nomeProgetto Then
                    ' File.Copy without the overwrite flag throws if a file of that name already
                    ' exists in the destination.
                    IO.File.Copy(file, cartBaseDest & nomeNuovoProgetto & IO.Path.GetExtension(file))
                Else
                    IO.File.Copy(file, cartBaseDest & IO.Path.GetFileName(file))
                End If

            Next

            ' Only the immediate subfolders are listed, and DeepCopy copies each one's contents. A
            ' subfolder named after the old project takes the new name, the same rule used for
            ' files above.
            Dim cartelleBase() As String = IO.Directory.GetDirectories(IO.Path.GetDirectoryName(mFileProgetto))
            Dim cartella As String

            For Each cartella In cartelleBase
                cartellaBaseDest = IO.Path.GetFileName(cartella)
                If cartellaBaseDest = nomeProgetto Then
                    cartellaBaseDest = nomeNuovoProgetto
                End If
                'create folder if !exist
                If Not IO.Directory.Exists(cartBaseDest & cartellaBaseDest) Then IO.Directory.CreateDirectory(cartBaseDest & cartellaBaseDest)

                FileUtils.DeepCopy(cartella, cartBaseDest & cartellaBaseDest)
            Next

            ' Continuing the example, "C:\P\nnn" & "\nnn" & ".ext" gives "C:\P\nnn\nnn.ext". That
            ' is the renamed project file inside the folder built above.
            mFileProgetto = dlgSalva.FileName & "\" & nomeNuovoProgetto & IO.Path.GetExtension(mFileProgetto)

            'Aggiorna il nome del progetto solo se è uguale al vecchio nome
            'so che ci penserà ApriProgetto ad aggiornare il progetto
            If PlcTWS.Opzioni.NomeProgetto = nomeProgetto Then
                PlcTWS.Opzioni.NomeProgetto = nomeNuovoProgetto
            End If

            ' The save happens after the name update, so the new NomeProgetto is written to the
            ' copied project.
            salvaProgetto(mFileProgetto)

            'faccio copia file strato
            If PlcTWS.IsTWS4_Family Then
                With PlcTWS.ParametriStraton
                    'in questo caso non chiedo chip, lo cancello e lo ricreo. Nella funzione faccio backup. Così le varie CBN funzionano
                    If IO.File.Exists(.FileW5L) Then IO.File.Delete(.FileW5L)

                    If Not IO.File.Exists(.FileW5L) Then
                        ' The W5L file is rebuilt from the stratonproject.w5l template in
                        ' StratonFolder. Every occurrence of "stratonproject" is replaced with
                        ' PlcTWS.NomeProgetto.
                        FileUtils.WriteToFile(FileUtils.ReadFromFile(.StratonFolder & "stratonproject.w5l").Replace("stratonproject", PlcTWS.NomeProgetto), .FileW5L, True)
                    End If
                End With
            End If

            SetText()  'Aggiorno testata

            modMain.MainLog.WriteInfo(TestiNs.TestiLoc.frmMain.ProgettoSalvato)
        End If

    End Sub


#End Region

End Class
End Namespace

' Lets the user choose a projects folder and connection details, then fetches the configuration
' zip from the remote "/log/conf/" path over FTP or SFTP into the temp folder and unpacks it into
' a new project folder. The OK click builds the chosen client, starts an asynchronous download and
' shows the status window. The client's CommandCompleted handler then extracts the zip, finds the
' project file, moves the folder and always starts logout. Logout completion closes the status
' window and sets the dialog result from mIsOk. Callers then read FileName for the project file
' path.
Imports System.ComponentModel
Imports System.IO
Imports ZNET.FileManagers
Imports Landador
Imports Landador.Background
Imports Landador.FTP
Imports C1.C1Zip
Imports System.Threading
Imports ZNET.TestiNs
Imports ZNET.SFTP
Imports System.Windows.Forms
Imports System.Windows.Forms.ComboBox
Imports System.Drawing
Imports Landador.Extensions

Namespace Finestre
Public Class frmApriDaTarget

#Region "Variabili"

#Region "Locali"

    ''' <summary>
    ''' Randomly named extraction folder under the projects folder, chosen on OK and created only
    ''' when the download completes; it is then moved to its final name or deleted.
    ''' </summary>
    Private mDirectoryName As String
    Private mFileName As String
    Private mIndirizzoTCP As String
    Private mPort As Integer
    Private mTimeoutTCP As Integer
    Private mUser As String
    Private mPassword As String
    Private mIsFtp As Boolean
    ''' <summary>
    ''' Only the client matching mIsFtp is created on each OK click, so the other one may be
    ''' Nothing; handlers that touch a client check mIsFtp first.
    ''' </summary>
    Private WithEvents mFtp As landador.ftp.ClientFTP
    Private WithEvents mSftp As ZNET.SFTP.ClientSFTP
    ''' <summary>
    ''' Status window shown during the transfer; it is closed by cancellation, failure or logout
    ''' completion.
    ''' </summary>
    Private WithEvents mStato As landador.background.Stato = New Landador.Background.Stato
    Private mEP As New ErrorProvider(Me)
    Private mFileConfigZip As String
    ''' <summary>
    ''' Reset on every OK click and set True only after a project file is found; the logout handlers
    ''' read it to choose OK or Cancel.
    ''' </summary>
    Private mIsOk As Boolean

#End Region

#End Region

#Region "Proprietà"
    ''' <summary>
    ''' Percorso di file config.zip creato nella temp\senza estensione es.C:\Windows\AppData\Local\Temp\MA5NFN.tmp\conf
    ''' </summary>
    Public ReadOnly Property FileConfigZip() As String
        Get
            ' The zip at this path is deleted once the download has been processed, so the file is
            ' normally gone by the time a caller reads this.
            Return mFileConfigZip
        End Get
    End Property

    ''' <summary>
    ''' Percorso del file di progetto estratto es C:\Users\test\ZNET\Progetti\2-ZNET\2-ZNET.zpr"
    ''' </summary>
    Public ReadOnly Property FileName() As String
        Get
            ' Empty when the last download held no project file; if the user declined a new name,
            ' it points inside the random extraction folder.
            Return mFileName
        End Get
    End Property
#End Region

#Region "Metodi di classe"

#Region "Sub di Validazione"

    ''' <summary>
    ''' Shows or clears the error icon on the edited box, then recomputes OK from all four boxes, so
    ''' OK stays disabled until every one is valid; the port control is not checked here.
    ''' </summary>
    Private Sub validazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzoTCP.TextChanged, txtTimeoutTCP.TextChanged, txtPassword.TextChanged, txtUser.TextChanged


        If (TypeOf sender Is Landador.Controlli.RegExTextBox2) Then
            Dim txt As Landador.Controlli.RegExTextBox2 = CType(sender, Landador.Controlli.RegExTextBox2)
            If txt.IsValid Then
                mEP.SetError(txt, String.Empty)
            Else
                mEP.SetError(txt, txt.GetErrorMessage())
            End If

        End If
        btnOK.Enabled = txtIndirizzoTCP.IsValid AndAlso txtTimeoutTCP.IsValid AndAlso txtUser.IsValid AndAlso txtPassword.IsValid
    End Sub


#End Region

#Region "Sub di GUI"

    ''' <summary>
    ''' Inizializzazione dell'oggetto ClientFTP e parte la procedura asincrona di login.
    ''' </summary>
    ''' <param name="sender">Il contenitore dell'evento.</param>
    ''' <param name="e">Un oggetto <see cref="System.EventArgs"/> contenente i dati dell'evento.</param>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        mIsOk = False
        ' Fails early, because the extraction folder and final project folder are both built under
        ' this path.
        If IO.Directory.Exists(lblCartellaProgetti.Text) = False Then
            MessageBox.Show(TestiLoc.Common.BadCartellaProgetti, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' Keeps drawing random names until one is free; the folder itself is created later, in the
        ' download handler.
        Do
            mDirectoryName = lblCartellaProgetti.Text & Path.DirectorySeparatorChar & Path.GetRandomFileName()
        Loop While (IO.Directory.Exists(mDirectoryName))

        ' Index 0 is "FTP" because frm_Load adds "FTP" before "SFTP".
        mIsFtp = Me.cmbFtpPrococol.SelectedIndex = 0
        'Leggo le opzioni scelte dall'utente.
        mIndirizzoTCP = txtIndirizzoTCP.Text
        mPort = Decimal.ToInt32(txtFtpPort.Value)
        ' Parse throws on non-numeric text; this relies on validazione leaving OK disabled while
        ' the timeout box is invalid.
        mTimeoutTCP = Integer.Parse(txtTimeoutTCP.Text)
        mUser = txtUser.Text
        mPassword = txtPassword.Text

        Try
            Dim tPath As String = Path.GetTempPath()
            'Aggiungo al percorso temp, il nome del file zip.
            mFileConfigZip = tPath & Config.FILE_CONFIGZIP
        Catch ex As Exception
            MainLog.WriteError(ex.Message)
        End Try
        If mIsFtp Then
            'Inizializzo l'oggetto clientFTP.
            mFtp = New Landador.FTP.ClientFTP(Me) With {.RemoteHost = mIndirizzoTCP,
            .RemotePort = mPort,
            .RemoteUser = mUser,
            .RemotePassword = mPassword,
            .PassiveMode = True, 'Client dietro al Nat.
            .RemotePath = "/log/conf/"}

            ' Returns at once; the result arrives through ftp_CommandCompleted with DownloadFile,
            ' or through ftp_Failed.
            mFtp.BeginDownloadFile(Config.FILE_CONFIGZIP, mFileConfigZip)
        Else
            'Inizializzo l'oggetto clientSFTP.
            mSftp = New ZNET.SFTP.ClientSFTP(Me) With {.RemoteHost = mIndirizzoTCP,
            .RemotePort = mPort,
            .RemoteUser = mUser,
            .RemotePassword = mPassword,
            .RemotePath = "/log/conf/"}

            'Prima leggo il file di configurazione.
            mSftp.BeginDownloadFile(Config.FILE_CONFIGZIP, mFileConfigZip)
        End If


        'Vengono sincronizzate sul thread del dialogo per il sistema dei messaggi e la finestra
        mStato.Show(TestiLoc.frmMain.LetturaConfigurazione, WindowOptions.NoCancel)

    End Sub

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp


        If e.KeyCode = Keys.F1 Then
            ' The help topic name comes from the form's Tag, which must be set or ToString fails.
            Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
        End If

    End Sub


    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Icon = Res.CommonRes.IconZNET
        lblCartellaProgetti.Text = Config.CartellaProgetti
        ' The order of these items fixes the index meanings used by btnOK_Click and
        ' cmbFtpPrococol_SelectedIndexChanged.
        With cmbFtpPrococol.Items()
            .Add("FTP")
            .Add("SFTP")
        End With
        ' Selecting index 0 raises SelectedIndexChanged, which sets the initial port to 21.
        cmbFtpPrococol.SelectedIndex = 0
    End Sub

    Private Sub btnCartellaProgetti_Click(sender As Object, e As EventArgs) Handles btnCartellaProgetti.Click
        Dim tDlg As New FolderBrowserDialog
        tDlg.ShowNewFolderButton = True
        tDlg.RootFolder = Environment.SpecialFolder.Desktop
        ' Only the label changes on OK; Config.CartellaProgetti itself is not updated here.
        tDlg.SelectedPath = Config.CartellaProgetti
        tDlg.Description() = TestiLoc.Common.CartellaDeiProgetti
        If tDlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            lblCartellaProgetti.Text() = tDlg.SelectedPath
        End If
    End Sub

    Private Sub cmbFtpPrococol_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFtpPrococol.SelectedIndexChanged
        If cmbFtpPrococol.SelectedIndex = 0 Then
            ' Switching protocol resets the port to the standard one (21 for FTP, 22 for SFTP) and
            ' overwrites any port the user typed.
            txtFtpPort.Value = 21
        Else
            txtFtpPort.Value = 22
        End If
    End Sub

#End Region

#Region "Eventi FTP Thread Principale"

    Private Sub mStato_Cancel(sender As Object, e As EventArgs) Handles mStato.Cancel
        ' Routes cancellation to whichever client this OK click created.
        If mIsFtp Then
            mFtp.Cancel()
        Else
            mSftp.Cancel()
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub


    ''' <summary>
    ''' Shared by both clients; closing the status window is the only reaction, and the form stays
    ''' open.
    ''' </summary>
    Private Sub ftp_Cancelled(ByVal sender As Object, ByVal e As System.EventArgs) Handles mFtp.Cancelled, mSftp.Cancelled

        mStato.Close()

    End Sub

    'Eseguo tasks secondo il tipo di comando completato.
    Private Sub ftp_CommandCompleted(ByVal sender As Object, ByVal e As Landador.FTP.CommandCompletedEventArgs) Handles mFtp.CommandCompleted

        ' DownloadFile does the extraction and then requests logout; logout completion closes the
        ' dialog; ChangeDirectory needs no action.
        Select Case e.Command

            Case ComandiFTP.EseguiLogout

                mStato.Close()
                If mIsOk Then
                    ' Setting DialogResult on a modal form closes it, so the caller sees OK only
                    ' when a project file was found.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Else
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                End If

            Case ComandiFTP.DownloadFile
                mFileName = String.Empty
                Try
                    'Creo directory
                    IO.Directory.CreateDirectory(mDirectoryName)
                    If File.Exists(mFileConfigZip) Then
                        mStato.Text = "Unzip file..."
                        Dim tZip As C1ZipFile = New C1ZipFile(mFileConfigZip)
                        Try
                            mStato.Text = TestiLoc.Common.InDecompressione

                            tZip.CompressionLevel = CompressionLevelEnum.Best

                            tZip.Entries.ExtractFolder(mDirectoryName & Path.DirectorySeparatorChar)
                        Finally
                            tZip.Close()
                        End Try

                        Dim tFiles As String = mDirectoryName & Path.DirectorySeparatorChar

                        ' Only top-level files are scanned and the first match wins; GetExtension
                        ' includes the leading dot and the comparison is case-sensitive, so
                        ' EXT_PROGETTO(0) must match exactly, dot included.
                        For Each tFileName As String In IO.Directory.GetFiles(tFiles)
                            If IO.Path.GetExtension(tFileName) = AppRes2.EXT_PROGETTO(0) Then
                                mFileName = tFileName
                                Exit For
                            End If
                        Next

                        If Not mFileName.IsEmptyOrWhiteSpace Then
                            Dim tNome As String = IO.Path.GetFileNameWithoutExtension(mFileName)
                            Dim newDir As String = lblCartellaProgetti.Text & Path.DirectorySeparatorChar & tNome
                            Dim copy As Boolean = True
                            ' Keeps asking until the name is free. For example, if project
                            ' "2-ZNET" already has a folder and the user enters "2-ZNET_b", newDir
                            ' becomes the projects folder plus "2-ZNET_b". Cancelling leaves the
                            ' files in the random folder but still counts as success.
                            While (IO.Directory.Exists(newDir))
                                Using dlg As New frmCambiaNome(tNome)
                                    If (dlg.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                                        tNome = dlg.NewFileName
                                        newDir = lblCartellaProgetti.Text & Path.DirectorySeparatorChar & tNome
                                    Else
                                        copy = False
                                        Exit While
                                    End If
                                End Using
                            End While
                            If (copy) Then
                                'Prima Chiamo Move
                                IO.Directory.Move(mDirectoryName, newDir)
                                'Chiamo getfilename per avere il nuovo percorso
                                mFileName = newDir & Path.DirectorySeparatorChar & Path.GetFileName(mFileName)
                            End If
                            mIsOk = True
                        Else
                            MainLog.WriteError(TestiLoc.Common.BadConfigZip)
                            mIsOk = False
                            ' Without a project file, the whole extraction folder is removed
                            ' recursively.
                            IO.Directory.Delete(mDirectoryName, True)
                        End If


                    End If


                Catch ex As Exception
                    ' mIsOk becomes True only as the last step, so any exception before it leaves
                    ' it False and the dialog ends with Cancel.
                    MainLog.WriteError(ex.Message)
                Finally
                    ' The Finally always requests logout, so logout completion is the single point
                    ' where the form closes after a download, whatever happened above.
                    mFtp.BeginLogout()
                    mStato.Text = "Logout..."
                    'Cancello temp file se esiste
                    If File.Exists(mFileConfigZip) Then File.Delete(mFileConfigZip)
                End Try

            Case ComandiFTP.ChangeDirectory

        End Select

    End Sub

    ''' <summary>
    ''' Errors are only logged; closing the status window is left to the Failed and Cancelled
    ''' handlers.
    ''' </summary>
    Private Sub ftp_Error(ByVal sender As Object, ByVal e As MsgEventArgs) Handles mFtp.Error, mSftp.Error

        MainLog.WriteError(e.Message)

    End Sub

    Private Sub ftp_Failed(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs) Handles mFtp.Failed


        ' FTP reply 550 means the requested file is unavailable, so it is reported as a missing
        ' configuration.
        If e.Exception.Message.StartsWith("550 ") Then
            MainLog.WriteError(TestiLoc.frmMain.ConfigurazioneNonPresente)
        ElseIf e.Exception.Message = "Object reference not set to an instance of an object." Then
            MainLog.WriteError(TestiLoc.frmMain.ConfigurazioneNonPresente)
        Else
            MainLog.WriteError(e.Exception.Message)
        End If

        mStato.Close()
        ' The dialog stays open after a failure, so the user can correct the settings and press OK
        ' again.
        FormMain.ShowFinestraDiLog()

    End Sub

    Private Sub ftp_Progress(ByVal sender As Object, ByVal e As MsgEventArgs) Handles mFtp.Progress, mSftp.Progress

        ' Each progress message replaces the status text, including the unzip and logout texts set
        ' by the handlers.
        mStato.Text = e.Message

    End Sub

#End Region

#Region "Eventi SFTP Thread Principale"

    'Eseguo tasks secondo il tipo di comando completato.
    Private Sub sftp_CommandCompleted(ByVal sender As Object, ByVal e As ZNET.SFTP.CommandCompletedEventArgs) Handles mSftp.CommandCompleted

        ' Same flow as ftp_CommandCompleted, using the SFTP command values; the two download
        ' branches must be changed together.
        Select Case e.Command
            Case ComandiSFTP.Logout

                mStato.Close()
                If mIsOk Then
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Else
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                End If

            Case ComandiSFTP.DownloadFile
                mFileName = String.Empty
                Try
                    'Creo directory
                    IO.Directory.CreateDirectory(mDirectoryName)
                    If File.Exists(mFileConfigZip) Then
                        mStato.Text = "Unzip file..."
                        Dim tZip As C1ZipFile = New C1ZipFile(mFileConfigZip)
                        Try
                            mStato.Text = TestiLoc.Common.InDecompressione

                            tZip.CompressionLevel = CompressionLevelEnum.Best

                            tZip.Entries.ExtractFolder(mDirectoryName & Path.DirectorySeparatorChar)
                        Finally
                            tZip.Close()
                        End Try

                        Dim tFiles As String = mDirectoryName & Path.DirectorySeparatorChar

                        For Each tFileName As String In IO.Directory.GetFiles(tFiles)
                            If IO.Path.GetExtension(tFileName) = AppRes2.EXT_PROGETTO(0) Then
                                mFileName = tFileName
                                Exit For
                            End If
                        Next

                        If Not mFileName.IsEmptyOrWhiteSpace Then
                            Dim tNome As String = IO.Path.GetFileNameWithoutExtension(mFileName)
                            Dim newDir As String = lblCartellaProgetti.Text & Path.DirectorySeparatorChar & tNome
                            Dim copy As Boolean = True
                            While (IO.Directory.Exists(newDir))
                                Using dlg As New frmCambiaNome(tNome)
                                    If (dlg.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                                        tNome = dlg.NewFileName
                                        newDir = lblCartellaProgetti.Text & Path.DirectorySeparatorChar & tNome
                                    Else
                                        copy = False
                                        Exit While
                                    End If
                                End Using
                            End While
                            If (copy) Then
                                'Prima Chiamo Move
                                IO.Directory.Move(mDirectoryName, newDir)
                                'Chiamo getfilename per avere il nuovo percorso
                                mFileName = newDir & Path.DirectorySeparatorChar & Path.GetFileName(mFileName)
                            End If
                            mIsOk = True
                        Else
                            MainLog.WriteError(TestiLoc.Common.BadConfigZip)
                            mIsOk = False
                            IO.Directory.Delete(mDirectoryName, True)
                        End If


                    End If


                Catch ex As Exception
                    MainLog.WriteError(ex.Message)
                Finally
                    mSftp.BeginLogout()
                    mStato.Text = "Logout..."
                    'Cancello temp file se esiste
                    If File.Exists(mFileConfigZip) Then File.Delete(mFileConfigZip)
                End Try

            Case ComandiSFTP.ChangeDirectory

        End Select

    End Sub

    Private Sub sftp_Failed(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs) Handles mSftp.Failed


        ' The SFTP server's missing-file message is matched by lower-case prefix, so
        ' capitalisation does not matter.
        If e.Exception.Message.ToLower.StartsWith("no such file") Then
            MainLog.WriteError(TestiLoc.frmMain.ConfigurazioneNonPresente)
        Else
            MainLog.WriteError(e.Exception.Message)
        End If
        mStato.Close()
        FormMain.ShowFinestraDiLog()

    End Sub


#End Region

#End Region

End Class
End Namespace

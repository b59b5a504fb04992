' Lets the user fetch a project configuration from a remote device over FTP and unpack it into a
' new folder under the chosen projects directory. Clicking OK checks the target folder, reads the
' connection settings, starts an asynchronous download into the system temp folder and shows a
' status window with a close button. When the retrieve command completes, the handler either
' copies the downloaded file or extracts the ZIP archive, records the resulting project path in
' FileName, then starts logout and deletes the temp file. The dialog gets an OK result only when
' logout completes after a successful unpack; failure or cancellation just closes the status
' window.
Imports Landador.Background
Imports Landador.FTP
Imports System.IO
Imports Landador.Controlli
Imports ZNET.TestiNs
Imports C1.C1Zip

Namespace Finestre
Public Class frmApriDaZTWS

    Private mDirectoryName As String
    Private mFileName As String
    Private mIndirizzoTCP As String
    Private mPort As Integer
    Private mTimeoutTCP As Integer
    Private mUser As String
    Private mPassword As String
    ''' <summary>
    ''' A new client is created on each OK click, and WithEvents attaches the handlers below to
    ''' whichever instance is current.
    ''' </summary>
    Private WithEvents mFtp As ClientFTP
    ''' <summary>
    ''' Status window shared by the FTP handlers. It is closed on logout, failure or cancellation,
    ''' and its Cancel event is passed on to the FTP client.
    ''' </summary>
    Private WithEvents mStato As New Landador.Background.Stato
    Private mEP As New ErrorProvider(Me)
    Private mTempFile As String
    Private mFileDaScaricare As String
    ''' <summary>
    ''' Set False at the start of each OK click and True only after the downloaded file is in place.
    ''' The Logout handler reads it to decide whether the dialog returns OK.
    ''' </summary>
    Private mIsOk As Boolean

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F1 Then
            ZNET.Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString(), Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ZNET.Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString(), Nothing)
    End Sub

    Private Sub ftp_Cancelled(ByVal sender As Object, ByVal e As System.EventArgs) Handles mFtp.Cancelled
        Me.mStato.Close()
    End Sub

    Private Sub ftp_CommandCompleted(ByVal sender As Object, ByVal e As Landador.FTP.CommandCompletedEventArgs) Handles mFtp.CommandCompleted
        Select Case e.Command
            Case ComandiFTP.CWD

            ' Logout follows every attempt that reaches RetrieveFile, so the dialog result is
            ' decided here.
            Case ComandiFTP.Logout
                Me.mStato.Close()
                If Me.mIsOk Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If

            Case ComandiFTP.RetrieveFile
                'Scaricato il file personalizzato
                Try
                    ' Uses the remote name and the temp path chosen in btnOK_Click.
                    mFtp.DownloadFile(Me.mFileDaScaricare, Me.mTempFile)

                    ' btnOK_Click refuses to start if this folder exists, so it is created fresh
                    ' here.
                    System.IO.Directory.CreateDirectory(Me.mDirectoryName)
                    If rbTWS.Checked Then
                        ' A project folder C:\Prj\A with the name A gives C:\Prj\A\A followed by
                        ' the first project extension. File.Copy without overwrite throws if that
                        ' file exists, which leads to the Catch.
                        Me.mFileName = Me.mDirectoryName & "\" & txtNomeProgetto.Text & AppRes2.EXT_PROGETTO(0)
                        File.Copy(Me.mTempFile, Me.mFileName)
                    End If
                    If rbZIP.Checked Then
                        If File.Exists(Me.mTempFile) Then
                            ' This default path is kept if the extracted archive holds no file
                            ' with the project extension.
                            Me.mFileName = Me.mDirectoryName & "\" & txtNomeProgetto.Text & AppRes2.EXT_PROGETTO(0)
                            Dim zf As New C1ZipFile(Me.mTempFile)
                            Try
                                mStato.Text = TestiLoc.Common.InDecompressione
                                zf.CompressionLevel = CompressionLevelEnum.BestCompression
                                zf.Entries.ExtractFolder(Me.mDirectoryName & "\")
                            Finally
                                zf.Close()
                            End Try
                            ' Only the top level of the project folder is scanned, and the first
                            ' file whose extension equals EXT_PROGETTO(0) becomes FileName.
                            Dim files As String() = Directory.GetFiles(Me.mDirectoryName & "\")
                            For Each nomeFile As String In files
                                If Path.GetExtension(nomeFile) = AppRes2.EXT_PROGETTO(0) Then
                                    Me.mFileName = nomeFile
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    ' Reached only if the copy or the extraction did not throw, so the Logout
                    ' handler then returns OK.
                    Me.mIsOk = True
                Catch ex As Exception
                    ' On failure the partly filled project folder is removed, so a retry is not
                    ' blocked by the "folder already present" check.
                    MainLog.WriteError(ex.Message)
                    Try
                        If Directory.Exists(Me.mDirectoryName) Then
                            Directory.Delete(Me.mDirectoryName, True)
                        End If
                    Catch ex2 As Exception
                        MainLog.WriteError(ex2.Message)
                    End Try
                Finally
                    ' Runs on success and on failure alike, so logout always follows a retrieve
                    ' and the temp download is removed.
                    mFtp.BeginLogout()
                    mStato.Text = "Logout..."
                    If File.Exists(Me.mTempFile) Then
                        File.Delete(Me.mTempFile)
                    End If
                End Try

        End Select
    End Sub

    Private Sub ftp_Completed(ByVal sender As Object, ByVal e As System.EventArgs) Handles mFtp.Completed
    End Sub

    Private Sub ftp_Error(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs) Handles mFtp.Error
        MainLog.WriteError(e.Message)
    End Sub

    ''' <summary>
    ''' No logout is started here, so the dialog stays open for another try. Two specific exception
    ''' messages are logged as a missing configuration instead of the raw text.
    ''' </summary>
    Private Sub ftp_Failed(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs) Handles mFtp.Failed
        If e.Exception.Message = "550 Error opening file." Then
            MainLog.WriteError(TestiLoc.frmMain.ConfigurazioneNonPresenteFormat(Res.CommonRes.PLCName))
        ElseIf e.Exception.Message = "Object reference not set to an instance of an object." Then
            MainLog.WriteError(TestiLoc.frmMain.ConfigurazioneNonPresenteFormat(Res.CommonRes.PLCName))
        Else
            MainLog.WriteError(e.Exception.Message)
        End If

        Me.mStato.Close()
    End Sub

    Private Sub ftp_Log(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs) Handles mFtp.Log
    End Sub

    Private Sub ftp_Percent(ByVal sender As Object, ByVal e As Landador.Background.PercentEventArgs) Handles mFtp.Percent
    End Sub

    ''' <summary>
    ''' Progress messages from the FTP client become the status window text.
    ''' </summary>
    Private Sub ftp_Progress(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs) Handles mFtp.Progress
        Me.mStato.Text = e.Message
    End Sub

    Private Sub ftp_Started(ByVal sender As Object, ByVal e As System.EventArgs) Handles mFtp.Started
    End Sub

    ''' <summary>
    ''' Cancel from the status window is passed to the FTP client, whose Cancelled event then closes
    ''' the window in ftp_Cancelled.
    ''' </summary>
    Private Sub mStato_Cancel(ByVal sender As Object, ByVal e As System.EventArgs) Handles mStato.Cancel
        Me.mFtp.Cancel()
    End Sub

    ''' <summary>
    ''' Path of the unpacked project file. A caller may preset it, but it is overwritten while
    ''' RetrieveFile is handled.
    ''' </summary>
    Public Property FileName() As String
        Get
            Return Me.mFileName
        End Get
        Set(ByVal Value As String)
            Me.mFileName = Value
        End Set
    End Property

#Region "Controlli"

    ''' <summary>
    ''' Shared TextChanged handler. It shows the validation message next to the changed box and
    ''' enables OK only when all five listed boxes are valid; the port control is not part of this
    ''' check.
    ''' </summary>
    Private Sub validazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNomeProgetto.TextChanged, txtTimeoutTCP.TextChanged, txtIndirizzoTCP.TextChanged, txtUser.TextChanged, txtPassword.TextChanged

        If TypeOf (sender) Is RegExTextBox2 Then
            Dim tb As RegExTextBox2 = CType(sender, RegExTextBox2)
            If tb.IsValid Then
                Me.mEP.SetError(tb, String.Empty)
            Else
                Me.mEP.SetError(tb, tb.GetErrorMessage())
            End If
        End If

        Me.btnOK.Enabled = Me.txtNomeProgetto.IsValid AndAlso
        Me.txtIndirizzoTCP.IsValid AndAlso
        Me.txtTimeoutTCP.IsValid AndAlso
        Me.txtUser.IsValid AndAlso
        Me.txtPassword.IsValid

    End Sub

    Private Sub btnCartellaProgetti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCartellaProgetti.Click

        SFB.BrowseFlags = Landador.Controlli.BrowseFlags.BIF_RETURNONLYFSDIRS
        SFB.Title = TestiLoc.Common.TitoloSFBFormat(Res.CommonRes.PLCName)


        ' The chosen folder replaces the label text, which btnOK_Click uses as the parent folder.
        If SFB.ShowDialog(Me) Then
            Me.lblCartellaProgetti.Text = SFB.FolderPath
        End If

    End Sub


    ''' <summary>
    ''' Preselects the current folder when the browser opens.
    ''' </summary>
    Private Sub SFB_Initialized(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SFB.Initialized
        Me.SFB.SetSelection(Me.lblCartellaProgetti.Text)
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Reset so that a previous successful run cannot mark this attempt as OK.
        Me.mIsOk = False


        If Not IO.Directory.Exists(Me.lblCartellaProgetti.Text) Then
            MessageBox.Show(TestiLoc.Common.BadCartellaProgetti, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' For example, C:\Prj plus the name A gives C:\Prj\A. Refusing an existing folder keeps
        ' the download from mixing with an existing project.
        mDirectoryName = Me.lblCartellaProgetti.Text & "\" & Me.txtNomeProgetto.Text
        If IO.Directory.Exists(mDirectoryName) Then
            MessageBox.Show(TestiLoc.Common.CartellaPresente, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        mIndirizzoTCP = Me.txtIndirizzoTCP.Text
        mPort = Decimal.ToInt32(txtPort.Value)
        ' Integer.Parse relies on txtTimeoutTCP being valid, which enabling OK already requires.
        mTimeoutTCP = Integer.Parse(Me.txtTimeoutTCP.Text)
        mUser = Me.txtUser.Text
        mPassword = Me.txtPassword.Text

        mFtp = New ClientFTP(Me)
        With mFtp
            .RemoteHost = mIndirizzoTCP
            .RemotePort = mPort
            .RemoteUser = mUser
            .RemotePassword = mPassword
            .PassiveMode = True
        End With

        ' GetTempPath returns a path ending in a separator, so names are appended directly, for
        ' example ...\Temp\A.ZIP in ZIP mode.
        Dim tempDir As String = String.Empty
        Try
            tempDir = Path.GetTempPath()
            ' rbTWS fetches the configuration file from /log/conf, while rbZIP fetches CONFIG.ZIP
            ' into a .ZIP temp file.
            If Me.rbTWS.Checked Then
                Me.mTempFile = tempDir & Me.txtNomeProgetto.Text & AppRes2.EXT_PROGETTO(0)
                Me.mFileDaScaricare = "/log/conf/" & Config.FILE_CONF_TWS
            End If
            If Me.rbZIP.Checked Then
                Me.mTempFile = tempDir & Me.txtNomeProgetto.Text & ".ZIP"
                Me.mFileDaScaricare = "CONFIG.ZIP"
            End If
        Catch ex As Exception
            MainLog.WriteError(ex.Message)
        End Try

        ' The download runs asynchronously, and the rest of the work happens in
        ' ftp_CommandCompleted when RetrieveFile completes.
        mFtp.BeginDownloadFile(Me.mFileDaScaricare, Me.mTempFile)

        ' The close button on this window triggers mStato_Cancel, which cancels the transfer.
        mStato.Show(TestiLoc.frmMain.LetturaConfigurazione, Landador.Background.WindowOptions.ShowCloseButton)

    End Sub

#End Region

    ''' <summary>
    ''' Sets the defaults: TWS mode and the configured projects folder.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        '.:: Settaggio Radio Buttons sui valori di default  ::.
        Me.rbTWS.Checked = True
        Me.lblCartellaProgetti.Text = ZNET.Config.CartellaProgetti
    End Sub
End Class
End Namespace

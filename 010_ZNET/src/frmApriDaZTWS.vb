' Fetches a project configuration from the device over FTP, either as one project file or as a ZIP
' archive, and builds a new project folder from it under the chosen projects folder. btnOK_Click
' checks the folders, sets up the ClientFTP client, picks the remote and temporary file names, and
' starts an asynchronous download while a status window shows. The DownloadFile completion builds
' the folder and sets mIsOk, then always starts a logout. The Logout completion closes the status
' window and, only if mIsOk is set, ends the dialog with OK.
#Region "Import"

Imports Landador.COM
Imports Landador.Controlli
Imports Landador.RegularExpressions
Imports Landador.FTP
Imports Landador.Background
Imports C1.C1Zip


#End Region

Public Class frmApriDaZTWS
    Inherits System.Windows.Forms.Form

#Region " Dichiarazioni "

    ''' <summary>
    ''' Projects folder plus project name. It is set in btnOK_Click, created after the download, and
    ''' deleted again if building the project fails.
    ''' </summary>
    Private mDirectoryName As String
    Private mFileName As String

    Private mIndirizzoTCP As String
    Private mPort As Integer
    Private mTimeoutTCP As Integer
    Private mUser As String
    Private mPassword As String

    Private WithEvents ftp As ClientFTP
    Private WithEvents mStato As New Landador.Background.Stato
    Private mEP As New ErrorProvider(Me)
    ''' <summary>
    ''' Local temporary path for the download. It is deleted in the Finally block whether the build
    ''' succeeded or not.
    ''' </summary>
    Private mTempFile As String
    Private mFileDaScaricare As String
    ''' <summary>
    ''' Success flag passed from the DownloadFile completion to the Logout completion. It is reset
    ''' at the start of every OK click.
    ''' </summary>
    Private mIsOk As Boolean

#End Region

#Region "Form Designer"

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.F1 Then
            ZNET.Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString(), Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ZNET.Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString(), Nothing)
    End Sub

#End Region

#Region " Log "

    ''' <summary>
    ''' Fires after mStato_Cancel asks the client to stop. Only the status window closes, so the
    ''' form stays open for another try.
    ''' </summary>
    Private Sub ftp_Cancelled(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftp.Cancelled

        mStato.Close()

    End Sub

    ''' <summary>
    ''' Drives the second half of the flow. DownloadFile builds the project and starts the logout,
    ''' and Logout then closes the dialog.
    ''' </summary>
    Private Sub ftp_CommandCompleted(ByVal sender As Object, ByVal e As CommandCompletedEventArgs) Handles ftp.CommandCompleted

        Select Case e.Command

            Case ComandiFTP.ChangeDirectory

            Case ComandiFTP.Logout

                mStato.Close()
                If mIsOk Then DialogResult = DialogResult.OK

            Case ComandiFTP.DownloadFile

                Dim zip As C1ZipFile = Nothing
                Try
                    ftp.DownloadFile(mFileDaScaricare, mTempFile)
                    IO.Directory.CreateDirectory(mDirectoryName)
                    'in base al tipo di file creo la struttura di directory in modo diverso
                    If rbTWS.Checked Then
                        ' For a single project file, the project takes the typed name plus the
                        ' project extension, for example Prog becomes Prog with that extension
                        ' inside the new folder.
                        FileName = mDirectoryName & "\" & txtNomeProgetto.Text & AppRes2.EXT_PROGETTO(0) 'ext pretto
                        IO.File.Copy(mTempFile, FileName)
                    End If
                    If rbZIP.Checked Then
                        If IO.File.Exists(mTempFile) Then
                            FileName = mDirectoryName & "\" & txtNomeProgetto.Text & AppRes2.EXT_PROGETTO(0) 'ext pretto
                            zip = New C1ZipFile(mTempFile)
                            mStato.Text = ZNET.TestiNs.TestiLoc.Common.InDecompressione
                            zip.CompressionLevel = CompressionLevelEnum.BestCompression
                            ' Each entry path is resolved against the target folder before
                            ' anything is written. An entry such as "..\x" resolves outside the
                            ' folder and throws, which the Catch turns into deleting the folder.
                            Dim cartellaBase As String = IO.Path.GetFullPath(mDirectoryName & "\")
                            For Each entry As C1ZipEntry In zip.Entries
                                Dim destinazione As String = IO.Path.GetFullPath(IO.Path.Combine(cartellaBase, entry.FileName))
                                If Not destinazione.StartsWith(cartellaBase, StringComparison.OrdinalIgnoreCase) Then
                                    zip.Close()
                                    Throw New IO.IOException(entry.FileName)
                                End If
                            Next entry
                            zip.Entries.ExtractFolder(mDirectoryName & "\")
                            zip.Close()
                            ' Only the top level of the extracted folder is searched. The first
                            ' file with the project extension replaces the name set above; if
                            ' there is none, that name is kept.
                            Dim files() As String = IO.Directory.GetFiles(mDirectoryName & "\")
                            For Each file As String In files
                                If IO.Path.GetExtension(file) = AppRes2.EXT_PROGETTO(0) Then 'ext pretto
                                    FileName = file
                                    Exit For
                                End If
                            Next file
                        End If
                    End If
                    mIsOk = True
                Catch ex As Exception
                    MainLog.WriteError(ex.Message)
                    If zip IsNot Nothing Then zip.Close()
                    ' btnOK_Click refused an existing folder, so this one was created by this attempt.
                    If IO.Directory.Exists(mDirectoryName) Then IO.Directory.Delete(mDirectoryName, True)
                Finally
                    ' Runs on success and on failure, so the Logout completion always follows and
                    ' closes the status window.
                    ftp.BeginLogout()
                    mStato.Text = "Logout..."
                    If IO.File.Exists(mTempFile) Then IO.File.Delete(mTempFile)
                End Try

        End Select

    End Sub

    Private Sub ftp_Completed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftp.Completed

    End Sub

    Private Sub ftp_Error(ByVal sender As Object, ByVal e As MsgEventArgs) Handles ftp.Error

        MainLog.WriteError(e.Message)

    End Sub

    ''' <summary>
    ''' Two specific error texts are shown as the configuration missing on the PLC, and any other
    ''' text is logged as it is. DialogResult is not set, so the form remains open.
    ''' </summary>
    Private Sub ftp_Failed(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs) Handles ftp.Failed

        Select Case e.Exception.Message
            Case "550 Error opening file."
                MainLog.WriteError(TestiNs.TestiLoc.frmMain.ConfigurazioneNonPresenteFormat(Res.CommonRes.PLCName))
            Case "Object reference not set to an instance of an object."
                MainLog.WriteError(TestiNs.TestiLoc.frmMain.ConfigurazioneNonPresenteFormat(Res.CommonRes.PLCName))
            Case Else
                MainLog.WriteError(e.Exception.Message)
        End Select

        mStato.Close()

    End Sub

    Private Sub ftp_Log(ByVal sender As Object, ByVal e As MsgEventArgs) Handles ftp.Log

    End Sub

    Private Sub ftp_Percent(ByVal sender As Object, ByVal e As PercentEventArgs) Handles ftp.Percent

    End Sub

    Private Sub ftp_Progress(ByVal sender As Object, ByVal e As MsgEventArgs) Handles ftp.Progress

        mStato.Text = e.Message

    End Sub

    Private Sub ftp_Started(ByVal sender As Object, ByVal e As System.EventArgs) Handles ftp.Started

    End Sub

    ''' <summary>
    ''' Cancel from the status window only asks the client to stop. The window is closed by
    ''' ftp_Cancelled.
    ''' </summary>
    Private Sub mStato_Cancel(ByVal sender As Object, ByVal e As System.EventArgs) Handles mStato.Cancel

        ftp.Cancel()

    End Sub

#End Region

    Public Property FileName() As String
        Get
            Return mFileName
        End Get
        Set(ByVal Value As String)
            mFileName = Value
        End Set
    End Property

    ''' <summary>
    ''' Updates the error icon only for the box that changed, then enables OK only when all five
    ''' boxes are valid. txtPort is not part of this check.
    ''' </summary>
    Private Sub Validazione(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtNomeProgetto.TextChanged, _
    txtIndirizzoTCP.TextChanged, _
    txtTimeoutTCP.TextChanged, txtUser.TextChanged, txtPassword.TextChanged

        If TypeOf sender Is RegExTextBox2 Then
            Dim txt As RegExTextBox2 = sender
            If txt.IsValid Then
                mEP.SetError(txt, String.Empty)
            Else
                mEP.SetError(txt, txt.GetErrorMessage)
            End If
        End If

        btnOK.Enabled = txtNomeProgetto.IsValid And _
                        txtIndirizzoTCP.IsValid And _
                        txtTimeoutTCP.IsValid And _
                        txtUser.IsValid And _
                        txtPassword.IsValid

    End Sub

    Private Sub btnCartellaProgetti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCartellaProgetti.Click

        ' The folder browser is limited to file-system folders, and its title is built from the
        ' PLC name.
        SFB.BrowseFlags = BrowseFlags.BIF_RETURNONLYFSDIRS
        SFB.Title = ZNET.TestiNs.TestiLoc.Common.TitoloSFBFormat(Res.CommonRes.PLCName)

        If SFB.ShowDialog(Me) Then
            lblCartellaProgetti.Text = SFB.FolderPath
        End If

    End Sub

    ''' <summary>
    ''' When the browser opens, it preselects the folder already shown in the label.
    ''' </summary>
    Private Sub SFB_Initialized(ByVal sender As Object, ByVal e As System.EventArgs) Handles SFB.Initialized

        SFB.SetSelection(lblCartellaProgetti.Text)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Cleared here so a success flag from an earlier attempt cannot close the dialog with OK.
        mIsOk = False

        If Not IO.Directory.Exists(lblCartellaProgetti.Text) Then
            MessageBox.Show(ZNET.TestiNs.TestiLoc.Common.BadCartellaProgetti, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        mDirectoryName = lblCartellaProgetti.Text & "\" & txtNomeProgetto.Text
        ' An existing project folder is refused, so the download never writes into or deletes a
        ' folder the user already had.
        If IO.Directory.Exists(mDirectoryName) Then
            MessageBox.Show(ZNET.TestiNs.TestiLoc.Common.CartellaPresente, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        mIndirizzoTCP = txtIndirizzoTCP.Text
        mPort = txtPort.Value
        ' Parses without a check and relies on Validazione having kept OK disabled until
        ' txtTimeoutTCP is valid.
        mTimeoutTCP = Integer.Parse(txtTimeoutTCP.Text)
        mUser = txtUser.Text
        mPassword = txtPassword.Text
        ftp = New ClientFTP(Me)
        With ftp
            .RemoteHost = mIndirizzoTCP
            .RemotePort = mPort
            .RemoteUser = mUser
            .RemotePassword = mPassword
            .PassiveMode = True
        End With
        Dim tempPath As String = String.Empty
        Try
            tempPath = System.IO.Path.GetTempPath
            'in base al tipo di file da aprire creo il tempfile e il file da scaricare
            If rbTWS.Checked Then
                mTempFile = tempPath & txtNomeProgetto.Text & AppRes2.EXT_PROGETTO(0) 'ext pretto
                mFileDaScaricare = ZNET.Config.FILE_CONF_TWS
            End If
            If rbZIP.Checked Then
                ' With the ZIP option, the archive CONFIG.ZIP is fetched to the temp folder as the
                ' project name plus .ZIP, for example Prog.ZIP.
                mTempFile = tempPath & txtNomeProgetto.Text & ".ZIP"
                mFileDaScaricare = "CONFIG.ZIP"
            End If
        Catch ex As Exception
            MainLog.WriteError(ex.Message)
        End Try
        ' Returns at once. The result arrives through the ftp events, while the status window
        ' shows an indefinite progress bar.
        ftp.BeginDownloadFile(mFileDaScaricare, mTempFile)
        mStato.Show(ZNET.TestiNs.TestiLoc.frmMain.LetturaConfigurazione, Landador.Background.WindowOptions.ShowProgressBar Or Landador.Background.WindowOptions.Indefinite)

    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = Res.CommonRes.IconZNET
        ' Puts the configured PLC name in place of "TWS" in the title.
        Me.Text = Me.Text.Replace("TWS", Res.CommonRes.PLCName)
        lblCartellaProgetti.Text = ZNET.Config.CartellaProgetti

    End Sub

End Class

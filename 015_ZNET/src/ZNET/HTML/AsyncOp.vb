' Runs three FTP jobs against the server path /WEB/ on a background worker: uploading a project's
' HTML files, downloading HTMLVERS.ini, and deleting remote files. Each Begin method stores the
' job kind and file list in fields, calls Start, then shows the shared Stato dialog. The base
' class then runs DoWork, which dispatches on mOperazione and puts the outcome in the matching
' result field. Progress, log, error, failure and cancel events raised by the worker are routed
' back into the dialog and the logger. AsyncOpCompletedEventArgs only carries which job finished.
Imports System.IO
Imports Landador
Imports Landador.Background
Imports C1.C1Zip

Namespace ZNET.HTML
Friend Class AsyncOpCompletedEventArgs

    Inherits EventArgs

    Private mOperation As AsyncOp.Operazione

    Public Sub New(ByVal op As AsyncOp.Operazione)
        MyBase.New()
        Me.mOperation = op
    End Sub

    ReadOnly Property Operation() As AsyncOp.Operazione
        Get
            Return mOperation
        End Get
    End Property
End Class

Friend Class AsyncOp
    Inherits AsyncOperation

    ''' <summary>
    ''' Version file name: ConfigFromTWS downloads it into the temp folder, and CopyToTWS uploads it
    ''' after every other file.
    ''' </summary>
    Private Const VERS_HTML As String = "HTMLVERS.ini"

    ''' <summary>
    ''' Remote root that every job starts from; initFTP resets the client to it.
    ''' </summary>
    Private Const TWS_DIR As String = "/WEB/"

    Enum Operazione
        CopyToTWS
        ConfigFromTWS
        Delete
    End Enum

    ''' <summary>
    ''' Set by a Begin method before Start and read by DoWork to choose the job.
    ''' </summary>
    Private mOperazione As Operazione

    Enum DownloadConfigEnum
        ConfigNonPresente
        ErrPassword
        OK
    End Enum

    Enum UploadProgettoEnum
        ErrUpload
        ErrPassword
        OK
    End Enum

    Enum DeleteProgettoEnum
        ErrPassword
        OK
    End Enum
    ' ******** Campi privati ********
    Private WithEvents mStato As New Stato
    Private WithEvents mFtp As FTP.ClientFTP
    Private t As Project
    Private l As McLog.Log
    Private mDeleteResult As DeleteProgettoEnum
    Private mUploadResult As UploadProgettoEnum
    Private mOffset As Integer
    Private mReset As Boolean
    Private mReg As Integer
    Private mCheck As Boolean
    Private mFile As String
    Private mIndirizzo As Integer
    Private mUser As String
    Private mPassword As String
    Private mErrorOrCancel As Boolean

    Private mDownloadConfigResult As DownloadConfigEnum
    Private NumOperazioni As Integer
    Private num As Integer
    ''' <summary>
    ''' File list passed from BeginDelete or BeginCopyToTWS to the worker.
    ''' </summary>
    Private mFiles As ArrayList

    ' ******** Costruttore ********
    Public Sub New(ByVal target As System.ComponentModel.ISynchronizeInvoke, ByVal t As Project, ByVal logger As McLog.Log)

        MyBase.New(target)

        Me.t = t
        Me.l = logger

        ' One client is built from the project's server address and credentials and reused by
        ' every job, so each job first calls initFTP to clear cancel state left on it.
        mFtp = New FTP.ClientFTP(t.IndirizzoTWS, t.NomeUtente, t.Password)
    End Sub

    ' ******** Proprietà pubbliche ********
    Public ReadOnly Property DownloadConfigResult() As DownloadConfigEnum
        Get
            Return mDownloadConfigResult
        End Get
    End Property

    Public ReadOnly Property UploadResult() As UploadProgettoEnum
        Get
            Return mUploadResult
        End Get
    End Property

    Public ReadOnly Property DeleteResult() As DeleteProgettoEnum
        Get
            Return mDeleteResult
        End Get
    End Property

    ''' <summary>
    ''' True when the last DoWork ended in an exception or a cancellation.
    ''' </summary>
    ReadOnly Property ErrorOrCancel() As Boolean
        Get
            Return mErrorOrCancel
        End Get
    End Property

    Private Sub updatePercent()
        ' Integer percent of steps done: with NumOperazioni at 8, the third call gives 3 * 100 \ 8
        ' = 37.
        num += 1
        mStato.Percent = num * 100 \ NumOperazioni
    End Sub

    Private Function cancellazione() As Boolean
        ' The jobs poll this between steps; once a cancel is seen it is acknowledged to the base
        ' class, and the caller stops its work.
        If CancelRequested Then
            AcknowledgeCancel()
            Return True
        End If
        Return False
    End Function

    ' ******** Override proprietà/metodi ********
    Protected Overrides Sub DoWork()

        Try
            ' Runs on the worker thread; the result fields of the other two jobs keep their
            ' previous values.
            Select Case mOperazione
                Case Operazione.CopyToTWS
                    Me.mUploadResult = CopyToTWS(mFiles)
                Case Operazione.ConfigFromTWS
                    Me.mDownloadConfigResult = ConfigFromTWS()
                Case Operazione.Delete
                    Me.mDeleteResult = Delete(mFiles)
            End Select
            mErrorOrCancel = cancellazione()
        Catch ex As Exception
            mErrorOrCancel = True
            ' When a cancel was requested, the exception is treated as its side effect and
            ' swallowed; otherwise it is rethrown for the base class to report, which reaches
            ' AsyncOp_Failed.
            If Not cancellazione() Then
                Throw ex
            End If
        End Try
    End Sub

    Private Sub initFTP()
        With Me.mFtp
            ' Clears a cancel left by an earlier job on the shared client and returns to /WEB/.
            .ResetCancel()
            .RemotePath = TWS_DIR
        End With
    End Sub

    Public Sub Logout()
        Me.mFtp.Logout()
    End Sub

    Public Sub BeginConfigFromTWS()
        ' The job kind is set before Start so the worker sees it; the dialog shown afterwards is a
        ' wait dialog with no percent display.
        mOperazione = Operazione.ConfigFromTWS
        Start()
        mStato.Percent = 0
        mStato.Show(Landador.Testi.TestiComuni.AttenderePrego, WindowOptions.WaitDialog)
    End Sub

    Public Function ConfigFromTWS() As DownloadConfigEnum

        Dim ftp As FTP.ClientFTP = mFtp

        initFTP()
        Dim fileOut As String
        Try
            'apro o rigenero il file

            fileOut = Path.GetTempPath & VERS_HTML
            ' Any older copy is deleted first so that a failed download cannot leave a file from a
            ' previous run in place.
            If File.Exists(fileOut) Then
                File.Delete(fileOut)
            End If
            ftp.DownloadFile(VERS_HTML, fileOut)

            If cancellazione() Then Exit Try
            Return DownloadConfigEnum.OK

        Catch ex As Exception
            ' FTP reply 550 means the file is absent on the server, and the method returns without
            ' logging out; any other error drops the session, and 530 (login rejected) maps to
            ' ErrPassword.
            If ex.Message = "550 Error opening file." Then
                Return DownloadConfigEnum.ConfigNonPresente
            Else
                ftp.Logout()
                If ex.Message = "530 Login incorrect." Then
                    Return DownloadConfigEnum.ErrPassword
                Else
                    Throw ex
                End If
            End If
        End Try

    End Function

    Public Sub BeginDelete(ByVal Files As ArrayList)
        mOperazione = Operazione.Delete
        Me.mFiles = Files
        ' The fields are filled before Start because DoWork reads them on the worker thread.
        Start()
        mStato.Percent = 0
        mStato.Show(Landador.Testi.TestiComuni.AttenderePrego, WindowOptions.DynamicProgress)
    End Sub

    Public Function Delete(ByVal Files As ArrayList) As DeleteProgettoEnum
        Dim file As String
        ' An empty list returns OK without touching the server.
        If Files.Count > 0 Then
            Dim ftp As FTP.ClientFTP = mFtp

            initFTP()

            Dim i As Integer = 1
            For Each file In Files
                Try
                    ftp.DeleteFile(file.ToString)
                    ' The cancel check follows each deletion, so a cancel takes effect before the
                    ' next file.
                    If cancellazione() Then Exit Function
                    OnProgress(Testi.CancellaFile & " <<" + file + ">>")
                    OnLog("File <<" & file.ToString & ">> " & Testi.Cancellato)
                    ' Floating division rounded by CInt: with 3 files, the second gives 66.67,
                    ' shown as 67. Because i advances only on success, files that are not found
                    ' keep the bar below 100.
                    OnPercent(CInt(i / Files.Count * 100))
                    i += 1
                Catch ex As Exception
                    ' A 550 reply here means the file is missing: it is reported through OnError
                    ' and the loop goes on to the next file.
                    If ex.Message = "550 DELE Failed." Then
                        Me.OnError("File <<" & file.ToString & ">> " & Testi.NonTrovato)
                    Else
                        ftp.Logout()
                        If ex.Message = "530 Login incorrect." Then
                            Return DeleteProgettoEnum.ErrPassword
                        Else
                            Throw ex
                        End If
                    End If
                End Try
            Next
            Return DeleteProgettoEnum.OK
        End If
        Return DeleteProgettoEnum.OK
    End Function

    Public Sub BeginCopyToTWS(ByVal files As ArrayList)
        mOperazione = Operazione.CopyToTWS
        Me.mFiles = files
        Start()
        mStato.Percent = 0
        mStato.Show(Landador.Testi.TestiComuni.AttenderePrego, WindowOptions.DynamicProgress)
    End Sub

    Public Function CopyToTWS(ByVal files As ArrayList) As UploadProgettoEnum

        Dim ftp As FTP.ClientFTP = mFtp
        initFTP()

        Try

            ftp.RemotePath = TWS_DIR
            Try
                ' Creating DEMO fails when the directory already exists, so that error is ignored.
                ftp.CreateDirectory("DEMO")
            Catch ex As Exception
            End Try

            ftp.ChangeDirectory("/WEB/DEMO/")

            ' A default.html taken from the resources is written to the temp folder, uploaded into
            ' /WEB/DEMO/ and then deleted; ParentDirectory returns to /WEB/ for the project files.
            Me.mProgressMsg = " <<DEMO/default.html>>"
            OnProgress(mProgressMsg)
            mActFile = "default.html"
            ' mFTPProgress gates mFtp_Progress, so client progress is forwarded only during a
            ' transfer, prefixed with mProgressMsg.
            Me.mFTPProgress = True
            My.Computer.FileSystem.WriteAllText(My.Computer.FileSystem.SpecialDirectories.Temp + "\default.html", My.Resources.webRes._defaulthtml, False)
            ftp.UploadFile(My.Computer.FileSystem.SpecialDirectories.Temp + "\default.html")
            System.IO.File.Delete(My.Computer.FileSystem.SpecialDirectories.Temp + "\default.html")
            Me.mFTPProgress = False
            ' On cancel, Exit Try skips the remaining uploads; Finally still logs out.
            If cancellazione() Then Exit Try
            OnLog("File <<DEMO/default.html>> " & Testi.Copiato)
            ftp.ParentDirectory()

            Dim i As Integer = 1
            For Each file As String In files
                mProgressMsg = " <<" & file & ">>"
                OnProgress(mProgressMsg)
                mActFile = file
                Me.mFTPProgress = True
                ' Each name is relative to the project's local HTML subfolder and is uploaded into
                ' /WEB/.
                ftp.UploadFile(t.Cartella & "HTML\" & file)
                Me.mFTPProgress = False
                If cancellazione() Then Exit Try
                OnLog("File <<" & file.ToString & ">> " & Testi.Copiato)
                ' Integer division here: 2 of 3 files gives 66, where Delete's rounding would show
                ' 67.
                OnPercent(i * 100 \ files.Count)
                i += 1
            Next

            ' Asked on the window's thread (Target): under Mono a message box on this thread took the X events that one waited for.
            If CType(Target.Invoke(New Func(Of MsgBoxResult)(Function() MsgBox(Testi.UploadZip, MsgBoxStyle.YesNo, My.Application.Info.ProductName)), Nothing), MsgBoxResult) = MsgBoxResult.Yes Then
                'creo lo zip temporaneo

                Dim dir As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\"

                ' The zip step reuses the bar: 0 before compressing, 50 after, and 100 after the
                ' upload.
                OnPercent(0)
                Dim zf As C1ZipFile = Nothing
                Try
                    zf = New C1ZipFile(dir & "htmlProject.zip", True)
                    zf.CompressionLevel = CompressionLevelEnum.BestCompression
                    ' Packs the whole local HTML folder into a temporary htmlProject.zip.
                    zf.Entries.AddFolder(t.Cartella & "HTML\")
                    zf.Close()
                    zf = Nothing
                    OnPercent(50)
                    If File.Exists(dir & "htmlProject.zip") Then
                        mProgressMsg = " <<htmlProject.zip>>"
                        Me.mFTPProgress = True
                        ftp.UploadFile(dir & "htmlProject.zip")
                        Me.mFTPProgress = False
                        OnLog("File <<htmlProject.zip>> " & Testi.Copiato)
                    End If
                    OnPercent(100)

                Catch ex As Exception
                Finally
                    ' Closes the archive if an error came before Close, then removes the temp zip
                    ' in every case.
                    If zf IsNot Nothing Then
                        zf.Close()
                    End If
                    If File.Exists(dir & "htmlProject.zip") Then
                        File.Delete(dir & "htmlProject.zip")
                    End If
                End Try

            End If
            ' The version file goes last, after all project files and the optional zip.
            ftp.UploadFile(t.Cartella & "HTML\HTMLVERS.ini")

            Return UploadProgettoEnum.OK

        Catch ex As Exception
            If ex.Message = "550 Error opening file." Then
                Return UploadProgettoEnum.ErrUpload
            Else
                If ex.Message = "530 Login incorrect." Then
                    Return UploadProgettoEnum.ErrPassword
                Else
                    Throw ex
                End If
            End If
        Finally
            ' The session is closed whether the job succeeded, failed or was cancelled.
            ftp.Logout()
        End Try

    End Function

    Public Overrides Sub Cancel()

        ' Only a running job is cancelled. The base flag that cancellazione polls is set, and the
        ' FTP client is also cancelled and logged out.
        If IsRunning Then
            MyBase.Cancel()
            mFtp.Cancel()
            mFtp.Logout()
        End If

    End Sub

    Protected Overrides Sub OnCompleted()
        ' The dialog shown by the Begin methods is closed when the job ends.
        mStato.Close()
    End Sub

    Private Sub mStato_Cancel(ByVal sender As Object, ByVal e As EventArgs) Handles mStato.Cancel
        ' The dialog's cancel button routes to Cancel only while a job is running.
        If IsRunning Then
            Cancel()
        End If

    End Sub

    Private Sub AsyncOp_Failed(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs) Handles Me.Failed
        ' An FTP 450 write error gets the file-in-use text, built from mActFile, the file most
        ' recently set as being uploaded.
        If e.Exception.Message.Contains("450 Error during write.") Then
            l.WriteError(e.Exception.Message & " - " & Testi.FileInUsoFormat(mActFile))
        Else
            l.WriteError(e.Exception.Message)
        End If
        mStato.Close()
    End Sub

    Private Sub AsyncOp_Log(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs) Handles Me.Log
        l.Scrivi(e.Message, McLog.TipoLog.SottoMessaggioInfo)
    End Sub

    Private Sub AsyncOp_Cancelled(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Cancelled
        mStato.Close()
    End Sub

    Private Sub AsyncOp_Error(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs) Handles Me.Error
        If e.Message.Contains("450 Error during write.") Then
            l.WriteError(e.Message & " - " & Testi.FileInUsoFormat(mActFile))
        Else
            l.WriteError(e.Message.ToString)
        End If

    End Sub

    ''' <summary>
    ''' Name of the file being uploaded, read by the error and failure handlers.
    ''' </summary>
    Private mActFile As String = ""

    Private Sub AsyncOp_Percent(ByVal sender As Object, ByVal e As Landador.Background.PercentEventArgs) Handles Me.Percent

        mStato.Percent = e.Percent
    End Sub

    Private Sub AsyncOp_Progress(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs) Handles Me.Progress
        mStato.Text = e.Message
    End Sub

    Private mProgressMsg As String
    Private mFTPProgress As Boolean = False
    ''' <summary>
    ''' Client progress events are relayed to the dialog only while mFTPProgress is set.
    ''' </summary>
    Private Sub mFtp_Progress(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs) Handles mFtp.Progress
        If mFTPProgress Then
            OnProgress(mProgressMsg & ": " & e.Message)
        End If

    End Sub

End Class
End Namespace

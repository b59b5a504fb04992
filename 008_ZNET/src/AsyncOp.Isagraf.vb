Imports Landador.Background

''' <summary>
''' The ISaGRAF download of the older version: the compiled ISA11 file sent to the TWS over FTP, then a
''' PLC restart over HTTP (the older main window's Online > Scarica Isagraf).
''' </summary>
Partial Public Class AsyncOp

#Region "Scarica Isagraf"

    Public Sub BeginScaricaIsagraf()
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()

        mOperazione = Operazione.ScaricaIsagraf
        Me.Start()

        mStato.Percent = 0
        mProgressString = "Download File Isagraf"
        mStato.Show(mProgressString, WindowOptions.Modal)

    End Sub

    ''' <summary>
    ''' Uploads ISA11 from the project folder into the remote ISAGRAF directory, closes FTP,
    ''' then restarts the PLC over HTTP and logs the status it reports.
    ''' </summary>
    Public Sub ScaricaIsagraf()
        ' Inizializza FTP
        initFTP()
        ' The remote ISAGRAF directory must already exist, because it is not created here.
        mFtp.ChangeDirectory("ISAGRAF")

        Dim filepath As String = Path.GetDirectoryName(mTWS.FileProgetto)

        mFtp.UploadFile(filepath & "\ISA11")

        mFtp.Logout()

        Threading.Thread.Sleep(200)
        OnLog(ZNET.TestiNs.TestiLoc.frmMain.FileIsagrafUploaded)

        OnProgress(ZNET.TestiNs.TestiLoc.frmMain.RestartPLC)

        initHTTP()

        mHttp.PLCcontrol(Http.ComandiPLC.Restart)

        OnLog(mHttp.readPLCstatus)

    End Sub

#End Region

#Region "Metodi Privati di utilità"
    Private Sub initFTP()
        'Logout prima di cambiare utente
        mFtp.Logout()

        With mFtp
            ' Clears an earlier cancel and starts from the root path with the current TWS
            ' credentials.
            .ResetCancel()
            .RemoteHost = mTWS.IndirizzoTCP
            .RemotePort = mTWS.PortFTP
            .RemoteUser = mTWS.Sicurezza.User
            .RemotePassword = mTWS.Sicurezza.Password
            .RemotePath = "/"
            .EnableRetry = mTWS.Opzioni.FTPRetryEnabled
        End With

    End Sub

#End Region

End Class

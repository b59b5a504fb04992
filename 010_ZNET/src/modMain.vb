Imports ZNET.Finestre

Public Module modMain
    Private mMainLog As Landador.McLog.Log
    Private WithEvents mPlcTWS As TWS
    Private mFormMain As Finestre.frmMain
    Friend mApp As My.MyApp


    Public ReadOnly Property MainLog() As Landador.McLog.Log
        Get
            Return mMainLog
        End Get
    End Property

    Public Property PlcTWS() As TWS
        Get
            Return mPlcTWS
        End Get
        Set(ByVal value As TWS)
            mPlcTWS = value
        End Set
    End Property

    Public ReadOnly Property FormMain() As Finestre.frmMain
        Get
            Return mFormMain
        End Get
    End Property

    <STAThread()> _
    Public Sub Main()
        ' Must run before any window exists, or it throws.
        Application.SetCompatibleTextRenderingDefault(False)
        mApp = New My.MyApp
        mApp.Run(System.Environment.GetCommandLineArgs)
    End Sub

    Friend Sub Init()
        ' Config.Init comes first: the log needs Config.FileLog and the form's ctlLog, and later
        ' steps take the log.
        Config.Init(False, Nothing)

        mFormMain = New Finestre.frmMain

        mMainLog = New Landador.McLog.Log("Log1", Config.FileLog, FormMain.ctlLog)
        mMainLog.Autoscroll = Config.Autoscroll
        mFormMain.ctlLog.Log = mMainLog
        mMainLog.OrderInverted = True

        Config.LoadUserModule(mMainLog)
        Config.OperazioniAsincrone = New AsyncOp(mFormMain, mMainLog)

    End Sub

    ''' <summary>
    ''' Only the TWS currently stored in PlcTWS raises this.
    ''' </summary>
    Private Sub mPlcTWS_Modified() Handles mPlcTWS.Modified
        mFormMain.SetText()
    End Sub

#Region "Licenza"

    ''' <summary>
    ''' Hardware key of Z-NET4 (application 1004). Without the dongle library or a key it reads
    ''' "not licensed".
    ''' </summary>
    Friend lm As New LicenzaMx(1004)

    ''' <summary>
    ''' Software licence, registered in frmRegistrazione.
    ''' </summary>
    Friend lSW As New LicenzaSW

    ''' <summary>
    ''' Checks the licence in use: the software one when Config.SoftwareLicence is set, otherwise
    ''' the dongle, which is searched again on every call.
    ''' </summary>
    Friend Function LicenzaOK() As Boolean
        If Config.SoftwareLicence Then Return lSW.CheckLicense(0)
        lm.FindLicence()
        Return lm.CheckLicense(0)
    End Function

    ''' <summary>
    ''' IEC option (bit Opt1) of the licence in use; False while that licence is missing.
    ''' </summary>
    Friend Function LicenzaIEC_OK() As Boolean
        If Config.SoftwareLicence Then Return lSW.IsLicenced AndAlso lSW.Options(LicenceOptionEnum.Opt1)
        Return lm.IsLicenced AndAlso lm.Options(LicenceOptionEnum.Opt1)
    End Function

#End Region

#Region "Finestra principale precedente"

    ''' <summary>
    ''' Writes the project's ISaGRAF files (Appli.cnx, Appli.dco, Appli.dlo) into its folder, where
    ''' the ISaGRAF compiler of the older main window reads them.
    ''' </summary>
    Friend Sub SalvaFileIsagraf()
        With PlcTWS
            File.WriteAllText(.CartellaProgetto & "Appli.cnx", .cnx)
            File.WriteAllText(.CartellaProgetto & "Appli.dco", .dco)
            File.WriteAllText(.CartellaProgetto & "Appli.dlo", .dlo)
        End With
    End Sub

    ''' <summary>
    ''' Saves the web pages of the project when the web editor is open, with the project itself.
    ''' </summary>
    Friend Sub SaveHtmlEditor()
        For Each f As Form In Application.OpenForms
            If TypeOf f Is EVLETIX.HTML.frmHTMLMain Then DirectCast(f, EVLETIX.HTML.frmHTMLMain).Salva()
        Next
    End Sub

#End Region

End Module

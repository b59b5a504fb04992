Imports ZNET.Finestre

Public Module modMain
    Private mMainLog As Landador.McLog.Log
    Private WithEvents mPlcTWS As TWS
    Private mFormMain As frmMain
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

    Public ReadOnly Property FormMain() As frmMain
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

        mFormMain = New frmMain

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

End Module

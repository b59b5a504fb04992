Imports System.Net
Imports System.Threading
Imports Xunit

''' <summary>
''' The start of ZNET.exe as modMain runs it: Config.Init, the main form, its log and the update
''' check at the first Shown, which takes its address from the settings file.
''' </summary>
Public Class AvvioTests

    ''' <summary>
    ''' Init builds the main form with the log attached; at its Shown the form asks the update
    ''' address written in the settings (a local server here, never the address in the code), and
    ''' then it closes. The form is not shown: its Load would open the runner's first argument as
    ''' a project file, so Shown is raised on it directly.
    ''' </summary>
    <Fact>
    Public Sub Init_CreaLaFinestraPrincipale_ControllaAggiornamentiDalleImpostazioni()
        Ambiente.Prepara()
        Dim porta As Integer = portaLibera()
        Dim richieste As New List(Of String)
        Using server As New HttpListener
            server.Prefixes.Add("http://127.0.0.1:" & porta & "/")
            server.Start()
            Dim t As New Thread(Sub() servi(server, richieste))
            t.IsBackground = True
            t.Start()

            ' The settings file of the run gets the update address.
            Dim ini As New Landador.Configurazione.INI(ZNET.Config.FileImpostazioni)
            ini.LoadFile()
            ini.Sezione = ZNET.Config.sezImpostazioni
            ini.ScriviChiave("CheckUpdate", True)
            ini.ScriviChiave("UpdateUrl", "http://127.0.0.1:" & porta & "/znet4_ver.xml")
            ini.SaveFile()

            ZNET.modMain.Init()
            Dim frm As ZNET.Finestre.frmMain = ZNET.modMain.FormMain
            Assert.NotNull(frm)
            Assert.Same(ZNET.modMain.MainLog, frm.ctlLog.Log)
            Assert.NotNull(ZNET.Config.OperazioniAsincrone)

            GetType(Form).GetMethod("OnShown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, New Object() {EventArgs.Empty})
            SyncLock richieste
                Assert.Contains("/znet4_ver.xml", richieste)
            End SyncLock

            frm.Close()
            frm.Dispose()
            Assert.True(frm.IsDisposed)
        End Using
    End Sub

    ''' <summary>
    ''' Answers every request with a version file that offers nothing newer.
    ''' </summary>
    Private Shared Sub servi(ByVal server As HttpListener, ByVal richieste As List(Of String))
        Try
            While server.IsListening
                Dim ctx As HttpListenerContext = server.GetContext()
                SyncLock richieste
                    richieste.Add(ctx.Request.Url.AbsolutePath)
                End SyncLock
                Dim b() As Byte = Text.Encoding.UTF8.GetBytes("<zn><version_dots>0.0.0.1</version_dots><url>http://127.0.0.1/znet4.zip</url></zn>")
                ctx.Response.ContentType = "text/xml"
                ctx.Response.OutputStream.Write(b, 0, b.Length)
                ctx.Response.Close()
            End While
        Catch ex As HttpListenerException
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Private Shared Function portaLibera() As Integer
        Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim p As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return p
    End Function

End Class

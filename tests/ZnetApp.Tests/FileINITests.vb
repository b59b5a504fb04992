Imports Xunit

''' <summary>
''' The older file viewers (frmFileINI, frmFileINI2) show the files the TWS writes for the device.
''' </summary>
Public Class FileINITests

    <Fact>
    Public Sub PLCINI_IlModemVaSullaPortaDelPPP_SulleRTUSullaTerza()
        Ambiente.Prepara()
        ZNET.Config.Init(False, Nothing)
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        ZNET.modMain.PlcTWS = t
        t.PPP.Abilitazione = True
        t.PPP.PortaSeriale = 2
        Using frm As New ZNET.frmFileINI()
            frm.Show()
            Assert.Contains("ModemSerial=2" & vbCrLf, frm.txtPLC.Text)
        End Using
        t.Target = ZNET.TWS.TargetType.Z_RTU_LIGHT
        t.ModuloRTU1 = ZNET.Config.ImpostazioniModuli.GetNewModulo(1001)
        Assert.Contains("ModemSerial=3" & vbCrLf, t.PLCINI)
    End Sub

    <Fact>
    Public Sub VARSINI_InputStatus_UnBitAlSuoIndirizzo()
        Ambiente.Prepara()
        ZNET.Config.Init(False, Nothing)
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        ' An Input Status (type 2) of module 3 at register 10: bit offset 9, one bit long.
        t.Variabili.Add(New ZNET.Variabili.Variabile With {.Nome = "DI10", .IndirizzoModulo = 3, .TipoRegistro = 2, .NumRegistro = 10})
        Assert.Contains("GA0=0302090000", t.VARSINI)
        Assert.Contains("DataLength0=1" & vbCrLf, t.VARSINI)
    End Sub

    ''' <summary>The OPC file names an unscaled UINT variable Unsigned and a DINT one Long, the older types' names.</summary>
    <Fact>
    Public Sub OPCINI_UINTUnsignedEDINTLong()
        Ambiente.Prepara()
        ZNET.Config.Init(False, Nothing)
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        t.Variables.Add(New ZNET.Variabili.Variable With {.Nome = "U", .TipoDato = ZNET.Variabili.TipiDatoVar.UINT, .IsOPC = True, .Enabled = True})
        t.Variables.Add(New ZNET.Variabili.Variable With {.Nome = "D", .TipoDato = ZNET.Variabili.TipiDatoVar.DINT, .IsOPC = True, .Enabled = True})
        Assert.Matches("NomeVar(\d)=U\r\n(.*\r\n){2}DataType\1=Unsigned\r\n", t.OPCINI)
        Assert.Matches("NomeVar(\d)=D\r\n(.*\r\n){2}DataType\1=Long\r\n", t.OPCINI)
    End Sub

End Class

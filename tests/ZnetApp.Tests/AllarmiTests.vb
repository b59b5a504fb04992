Imports System.Reflection
Imports Xunit

''' <summary>
''' The older alarm screen (frmAllarmi): one page of the program's alarm control per send group.
''' </summary>
Public Class AllarmiTests

    <Fact>
    Public Sub PaginaDelGruppo_MostraESalvaSoloIlSuoGruppo()
        Ambiente.Prepara()
        ZNET.Config.Init(False, Nothing)
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        ZNET.modMain.PlcTWS = t
        t.Telecontrollo.AllarmiDigitali.Add(New ZNET.AllarmeDigitale With {.Nome = "Porta", .InvioGruppo = 3})
        t.Telecontrollo.AllarmiDigitali.Add(New ZNET.AllarmeDigitale With {.Nome = "Pompa", .InvioGruppo = 5})
        Using frm As New ZNET.frmAllarmi()
            frm.Show()
            frm.tc.SelectedIndex = 3
            Application.DoEvents()
            ' the program's main window, which shows the project as changed, isn't open here
            ZNET.modMain.PlcTWS = Nothing
            Dim f As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
            Dim pagina As ZNET.Finestre.ctlAllarmi = frm.CtlAllarmi3
            Dim lista = DirectCast(GetType(ZNET.Finestre.ctlAllarmi).GetField("mAllarmiDigitali", f).GetValue(pagina), List(Of ZNET.AllarmeDigitale))
            Assert.Equal({"Porta"}, lista.Select(Function(a) a.Nome).ToArray())

            lista(0).Nome = "Cancello"
            GetType(ZNET.Finestre.ctlAllarmi).GetMethod("fromFrm", f).Invoke(pagina, Nothing)
        End Using
        Assert.Equal({"Pompa", "Cancello"}, t.Telecontrollo.AllarmiDigitali.Select(Function(a) a.Nome).ToArray())
    End Sub

    ''' <summary>
    ''' The SMS alarm page and the SMS states screen show the separation time in minutes; one that is no whole
    ''' number of minutes (90 s) is kept as it was by Applica.
    ''' </summary>
    <Fact>
    Public Sub SMS_SeparazioneNonInMinutiInteriSalvataUguale()
        Ambiente.Prepara()
        ZNET.Config.Init(False, Nothing)
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        ZNET.modMain.PlcTWS = t
        t.AllarmiRTU.TimeSeparazione = 90
        t.ComandiSMS.TimeSeparazione = 90
        Using frm As New ZNET.frmAllarmi()
            frm.Show()
            ZNET.modMain.PlcTWS = Nothing
            frm.Salva()
        End Using
        Using frm As New ZNET.frmSMSStati(t)
            frm.Show()
            frm.Salva()
        End Using
        Assert.Equal(90, t.AllarmiRTU.TimeSeparazione)
        Assert.Equal(90, t.ComandiSMS.TimeSeparazione)
    End Sub

    <Fact>
    Public Sub AllarmiPreimpostati_SenzaVariabileNonInvianoSMS()
        Ambiente.Prepara()
        ZNET.Config.Init(False, Nothing)
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        ZNET.modMain.PlcTWS = t
        t.AllarmiStd.Add(New ZNET.AllarmeDigitale With {.Nome = "Porta", .NomeVar = "NonEsiste", .InvioSMS = True, .InvioEmail = True})
        Using frm As New ZNET.frmAllarmiStd(t)
            frm.Show()
            Assert.Equal("Porta", frm.lv.Items(0).Text)
        End Using
        Assert.False(t.AllarmiStd(0).InvioSMS)
        Assert.False(t.AllarmiStd(0).InvioEmail)
    End Sub

    ''' <summary>
    ''' The standard alarm editor locks the bit at 0 for a single-bit variable; a name then typed that no variable answers
    ''' lets the bit be chosen again.
    ''' </summary>
    <Fact>
    Public Sub AllarmeStd_NomeSconosciutoDopoUnBit_SbloccaIlBit()
        Ambiente.Prepara()
        ZNET.Config.Init(False, Nothing)
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        ZNET.modMain.PlcTWS = t
        t.Variables.Add(New ZNET.Variabili.Variable With {.Nome = "Marcia", .TipoDato = ZNET.Variabili.TipiDatoVar.BOOL, .IsIsaGraf = True})
        Using frm As New ZNET.frmEditAllarmeStd With {.AllarmeStd = New ZNET.AllarmeDigitale With {.Nome = "Porta", .NomeVar = "Marcia"}}
            frm.Show()
            Assert.False(frm.cmbBit.Enabled)
            frm.txtNomeVar.Text = "Ingressi"
            Assert.True(frm.cmbBit.Enabled)
        End Using
        ZNET.modMain.PlcTWS = Nothing
    End Sub

End Class

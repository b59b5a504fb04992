Imports Xunit

''' <summary>
''' The older log screen (frmVariabiliLog) on the program's telecontrol log groups.
''' </summary>
Public Class VariabiliLogTests

    <Fact>
    Public Sub Apertura_DisabilitaLeVariabiliSenzaVariabile_ApplicaScriveIGruppi()
        Ambiente.Prepara()
        ZNET.Config.Init(False, Nothing)
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        ZNET.modMain.PlcTWS = t
        t.GruppoVarLog(0).Trigger = True
        t.GruppoVarLog(0).Variabili.Add(New ZNET.VarLog With {.Nome = "Livello", .NomeVar = "NonEsiste"})
        Using frm As New ZNET.frmVariabiliLog()
            frm.Show()
            ' the variable it logs doesn't exist: it stays in the group, disabled, out of the device's log
            Assert.False(t.GruppoVarLog(0).Variabili(0).Enabled)
            Assert.DoesNotContain("Livello", t.Telecontrollo.GetIntestazione())

            Assert.True(frm.chkTrigger1.Checked)
            frm.chkGruppo1.Checked = True
            Assert.False(frm.chkTrigger1.Checked)
            frm.txtNumCampioni1.Text = "500"
            frm.chkCSV1.Checked = False
            frm.Salva()
        End Using
        With t.GruppoVarLog(0)
            Assert.True(.Periodic)
            Assert.False(.Trigger)
            Assert.Equal(500, .NumCampioni)
            Assert.False(.CSV)
        End With
    End Sub

End Class

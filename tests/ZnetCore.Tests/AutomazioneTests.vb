Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports ZNET

''' <summary>
''' The telecontrol and automation settings of a project (the older configurator's screens edit them), saved with
''' the project and opened again.
''' </summary>
Public Class AutomazioneTests

    ''' <summary>
    ''' Saves an eight-pump priority rotation and reads it back into a new TWS. Each threshold slot
    ''' gets a name with its own pump number, so a slot that is saved or read under a shifted index
    ''' would show up as the wrong name at some n rather than passing unnoticed.
    ''' </summary>
    <Fact>
    Public Sub Rotazione_OttoPompe_SoglieDiOgniPompaSalvateERilette()
        ' A fresh folder for each run, removed in the Finally, so a run never reads a project left
        ' by an earlier one.
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "znetcore_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim progetto As String = Path.Combine(cartella, "Pompe.znet")
        Dim l As New Landador.McLog.Log("ZnetCore.Tests", Path.Combine(cartella, "test.log"), Nothing)
        Try
            Dim t As New TWS(l)
            ' Leggi with True and a target is expected to return OK even though Pompe.znet does
            ' not exist yet in the new folder.
            Assert.Equal(TWS.ReadResults.OK, t.Leggi(progetto, True, TWS.TargetType.Z_TWS4))
            With t.RotazionePompe
                .Abilitazione = True
                .NumeroPompe = 8
                .TipoAlgoritmo = RotazionePompe.EnumTipoAlgoritmo.Priorita
                ' As frmRotazionePompe keeps them: pump n starts at ON(n) and stops at OFF(n - 1).
                For n As Integer = 1 To 8
                    .SoglieAnalogicheON(n) = "LIV_ON" & n
                    .SoglieAnalogicheOFF(n - 1) = "LIV_OFF" & n
                    .SoglieDigitaliON(n) = "DIG_ON" & n
                Next
            End With
            ' Saving writes the settings to Pompe.znet, which the second TWS then reads.
            t.Salva(progetto)

            Dim letto As New TWS(l)
            ' The second TWS is new and is read with False and no target. Any value it then holds
            ' can only have come from the saved file.
            Assert.Equal(TWS.ReadResults.OK, letto.Leggi(progetto, False))
            With letto.RotazionePompe
                Assert.Equal(8, .NumeroPompe)
                Assert.Equal(RotazionePompe.EnumTipoAlgoritmo.Priorita, .TipoAlgoritmo)
                For n As Integer = 1 To 8
                    Assert.Equal("LIV_ON" & n, .SoglieAnalogicheON(n))
                    Assert.Equal("LIV_OFF" & n, .SoglieAnalogicheOFF(n - 1))
                    Assert.Equal("DIG_ON" & n, .SoglieDigitaliON(n))
                Next
                ' Pump indexes start at zero, so 7 is the eighth and last pump for NumeroPompe 8.
                Assert.NotNull(.GetPompa(7))
            End With
        Finally
            Directory.Delete(cartella, True)
        End Try
    End Sub

    ''' <summary>
    ''' A rotation file asking for nine pumps is read as eight.
    ''' </summary>
    <Fact>
    Public Sub Rotazione_FileConNovePompe_LetteLeOttoDellaRotazione()
        ' A fixed file in the temp folder; only the keys written below matter to ReadFromIni.
        Dim ini As New Landador.Configurazione.INI(Path.Combine(Path.GetTempPath(), "znetcore_pompe.znet"))
        ini.Sezione = "RotazionePompe"
        ini.ScriviChiave("Abilitazione", True)
        ' Nine is one more than the eight pumps the rotation holds.
        ini.ScriviChiave("NumPompe", 9)
        ' The section is moved away before reading, so the last assert can check that ReadFromIni
        ' puts back the section it found.
        ini.Sezione = "TWS"
        Dim r As New RotazionePompe
        r.ReadFromIni(ini)
        ' The count is capped at eight, and GetPompa(7) still gives a pump.
        Assert.Equal(8, r.NumeroPompe)
        Assert.NotNull(r.GetPompa(7))
        Assert.Equal("TWS", ini.Sezione)
    End Sub

    ''' <summary>
    ''' The pump rotation screen: the button beside a variable's box opens the variable selector, for a digital
    ''' variable, the analog threshold and the switch-on delay alike.
    ''' </summary>
    <Fact>
    Public Sub Rotazione_PulsantiDelleVariabiliApronoLaScelta()
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "znetcore_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim l As New Landador.McLog.Log("ZnetCore.Tests", Path.Combine(cartella, "test.log"), Nothing)
        Try
            Dim t As New TWS(l)
            Assert.Equal(TWS.ReadResults.OK, t.Leggi(Path.Combine(cartella, "Pompe.znet"), True, TWS.TargetType.Z_TWS4))
            Using frm As New frmRotazionePompe(t)
                frm.Show()
                For Each nome As String In {"btnVarNOEE", "btnVarSoglia", "btnVarRitardoON"}
                    Dim aperta As Boolean = False
                    ' PerformClick blocks while the selector runs modally. The timer's ticks are
                    ' handled by the selector's own message loop, which is why they can reach the
                    ' dialog.
                    Using tm As New Timer With {.Interval = 200}
                        ' Closes the selector from its own loop.
                        AddHandler tm.Tick, Sub()
                                                For Each f As Form In Application.OpenForms
                                                    If TypeOf f Is Finestre.frmSceltaVar AndAlso f.Visible Then
                                                        tm.Stop()
                                                        aperta = True
                                                        ' Setting DialogResult on a modal form closes it,
                                                        ' which lets PerformClick return and the loop move
                                                        ' on to the next button.
                                                        f.DialogResult = DialogResult.Cancel
                                                        Exit For
                                                    End If
                                                Next
                                            End Sub
                        tm.Start()
                        DirectCast(frm.Controls.Find(nome, True)(0), Button).PerformClick()
                    End Using
                    ' The button's name is the assert's message, so a failure names the button
                    ' whose selector never opened.
                    Assert.True(aperta, nome)
                Next
            End Using
        Finally
            Directory.Delete(cartella, True)
        End Try
    End Sub

    ''' <summary>
    ''' Generating the rotation variables over a variable of the same name: answered No, it stays as it was.
    ''' </summary>
    <Fact>
    Public Sub Rotazione_VariabileEsistente_RispostaNoLaLasciaComEra()
        ' No project is read here; the existing variable is placed straight in t.Variables.
        Dim t As New TWS(New Landador.McLog.Log("ZnetCore.Tests", Path.Combine(Path.GetTempPath(), "znetcore_pompe.log"), Nothing))
        t.Variables.Add(New Variabili.Variable With {.Nome = "P1_HOUR", .TipoDato = Variabili.TipiDatoVar.REAL, .Descrizione = "Ore pompa 1"})
        ' The timer is disposed with the form when the Using block ends, after the prompt has been
        ' answered.
        Using frm As New frmRotazionePompe(t), tm As New Timer With {.Interval = 200}
            AddHandler tm.Tick, Sub()
                                    For Each f As Form In Application.OpenForms
                                        If TypeOf f Is Finestre.frmRichiestaSovrascrivi AndAlso f.Visible Then
                                            tm.Stop()
                                            ' Answers the overwrite prompt No from inside its own
                                            ' modal loop.
                                            DirectCast(f.Controls("btnNo"), Button).PerformClick()
                                            Exit For
                                        End If
                                    Next
                                End Sub
            tm.Start()
            ' InserisciVariabile is not public, so it is called through reflection. The type
            ' passed is INT where the existing variable is REAL, so a REAL type and the old
            ' description afterwards show that the variable was not overwritten.
            GetType(frmRotazionePompe).GetMethod("InserisciVariabile", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, New Object() {"P1_HOUR", Variabili.TipiDatoVar.INT, 1, True})
        End Using
        Dim v As Variabili.Variable = t.GetVariabileFromName("P1_HOUR")
        Assert.Equal(Variabili.TipiDatoVar.REAL, v.TipoDato)
        Assert.Equal("Ore pompa 1", v.Descrizione)
    End Sub

    ''' <summary>
    ''' A pump page loaded again with another pump: a summer that starts on 31 May follows one that started on 30 April.
    ''' </summary>
    <Fact>
    Public Sub Pompa_GiornoTrentunoDopoUnMeseDiTrenta_Caricato()
        Dim t As New TWS(New Landador.McLog.Log("ZnetCore.Tests", Path.Combine(Path.GetTempPath(), "znetcore_pompe.log"), Nothing))
        ' Pump 0 has a summer that starts in a 30-day month.
        t.RotazionePompe.GetPompa(0).GiornoInizioEstate = "30/4"
        t.RotazionePompe.GetPompa(0).GiornoFineEstate = "30/9"
        ' Pump 1 has a summer that starts on the 31st, a day that 30 April's month does not have.
        t.RotazionePompe.GetPompa(1).GiornoInizioEstate = "31/5"
        t.RotazionePompe.GetPompa(1).GiornoFineEstate = "31/10"
        Using ctl As New ctlPompa
            ' The same control loads pump 0 and then pump 1. Day 31 must still be accepted once
            ' the page has shown a month of 30 days.
            ctl.SetImpostazioniPompa(t, 0)
            ctl.SetImpostazioniPompa(t, 1)
            Assert.Equal("31/5", ctl.GetImpostazioniPompa().GiornoInizioEstate)
            Assert.Equal("31/10", ctl.GetImpostazioniPompa().GiornoFineEstate)
        End Using
    End Sub

    ''' <summary>
    ''' SMS alarms, SMS commands, counters, IEC 870 variables and flash settings are saved and read
    ''' back into a new TWS.
    ''' </summary>
    <Fact>
    Public Sub Telecontrollo_AllarmiSmsContatoriIecEFlashSalvatiERiletti()
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "znetcore_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim progetto As String = Path.Combine(cartella, "Tele.znet")
        Dim l As New Landador.McLog.Log("ZnetCore.Tests", Path.Combine(cartella, "test.log"), Nothing)
        Try
            Dim t As New TWS(l)
            Assert.Equal(TWS.ReadResults.OK, t.Leggi(progetto, True, TWS.TargetType.Z_TWS4))
            ' Index 7 is used rather than the first slot, so an indexing shift between writing and
            ' reading would show.
            t.AllarmiRTU.NumeriSMS(7) = "+39333000111"
            t.AllarmiRTU.SMS(7) = True
            t.AllarmiRTU.TimeoutCSA = 120
            t.ComandiSMS.AbilitazioneCmd = True
            t.ComandiSMS.Comandi(15) = "POMPA"
            t.ComandiSMS.Variabili(15) = "P1_CMD"
            t.Contatori.Add(New Contatore With {.ContatoreRitentivo = "CNT1", .IngressoFisico = "DI3", .IsContatoreFisico = True})
            t.IEC870.Enable = IEC870.ProtocolEnable.TcpIP
            ' The IEC variable is added with address 100.
            t.IEC870.Variabili.Add(New VariableIEC With {.Address = 100, .VariableName = "LIVELLO"})
            t.MemoriaFlash.NumVarFlash = 32
            t.Salva(progetto)

            Dim letto As New TWS(l)
            Assert.Equal(TWS.ReadResults.OK, letto.Leggi(progetto, False))
            Assert.Equal("+39333000111", letto.AllarmiRTU.NumeriSMS(7))
            Assert.True(letto.AllarmiRTU.SMS(7))
            Assert.Equal(120, letto.AllarmiRTU.TimeoutCSA)
            Assert.True(letto.ComandiSMS.AbilitazioneCmd)
            Assert.Equal("POMPA", letto.ComandiSMS.Comandi(15))
            Assert.Equal("P1_CMD", letto.ComandiSMS.Variabili(15))
            Assert.Equal(1, letto.Contatori.Count)
            Assert.Equal("DI3", letto.Contatori(0).IngressoFisico)
            Assert.True(letto.Contatori(0).IsContatoreFisico)
            Assert.Equal(IEC870.ProtocolEnable.TcpIP, letto.IEC870.Enable)
            ' The project has a single IEC variable, and it is found again by 100, the address it
            ' was added with.
            Assert.Equal("LIVELLO", letto.IEC870.Variabili(100).VariableName)
            Assert.Equal(32, letto.MemoriaFlash.NumVarFlash)
        Finally
            Directory.Delete(cartella, True)
        End Try
    End Sub

End Class

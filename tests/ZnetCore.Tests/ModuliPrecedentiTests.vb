Imports System.IO
Imports System.Reflection
Imports Xunit
Imports ZNET
Imports ZNET.Moduli

''' <summary>
''' Modules of the older generation (014's RTU1, S203T and the S401 master): RTU1 and S203T built as the
''' program builds them, from the module catalogue into a project (TWS.AggiungiModulo); their register
''' maps and the configuration they keep in the project file or edit through a DataSet.
''' </summary>
Public Class ModuliPrecedentiTests

    ''' <summary>A module of the catalogue added to a new project, as the program adds it.</summary>
    Friend Shared Function nuovo(ByVal tipo As Integer) As Modulo
        If Config.Costante Is Nothing Then Config.Init(True)
        Return New TWS(New Landador.McLog.Log("ZnetCore.Tests", Path.Combine(Path.GetTempPath(), "znetcore_tests.log"), Nothing)).AggiungiModulo(tipo, 0, 0)
    End Function

    <Fact>
    Public Sub RTU1_UsciteIngressiETensioneSuiLoroRegistri()
        Dim m As RTU1 = DirectCast(nuovo(1001), RTU1)
        Assert.Equal(25, m.Registri.Count)
        Assert.Equal("VAL_PWM", m.Registri(RTU1.NReg.VAL_PWM).Nome)
        ' Outputs are bits 0-3 of VAL_DO, inputs bits 0-7 of STATUS; the supply is in tenths of a volt.
        m(2) = True
        Assert.Equal(CShort(4), m.Registri(RTU1.NReg.VAL_DO).Valore)
        m.Registri(RTU1.NReg.STATUS).Valore = &H81
        Assert.True(m.StatoDI(0))
        Assert.False(m.StatoDI(1))
        Assert.True(m.StatoDI(7))
        m.Registri(RTU1.NReg.MIS_PWRF).Valore = 2305
        Assert.Equal(230.5F, m.PWRF)
        Assert.ThrowsAny(Of Exception)(Function() m(4))
    End Sub

    <Fact>
    Public Sub S203T_ConfigurazioneSalvataERicaricataUguale()
        Dim m As S203T = DirectCast(nuovo(26), S203T)
        m.Indirizzo = 9
        m.RapportoSpireTA = 40.5F
        m.ValoreMassimoRitrasmesso = 500.0F
        m.IsFreqCompensata = True

        Dim percorso As String = Path.Combine(Path.GetTempPath(), "znetcore_" & Guid.NewGuid.ToString("N") & ".ini")
        Try
            Dim ini As New Landador.Configurazione.INI(percorso)
            m.Salva(ini, "Modulo1")
            ini.SaveFile()

            Dim letto As S203T = DirectCast(nuovo(26), S203T)
            Dim ini2 As New Landador.Configurazione.INI(percorso)
            ini2.LoadFile()
            letto.Carica(ini2, "Modulo1")
            Assert.Equal(9, letto.Indirizzo)
            Assert.Equal(40.5F, letto.RapportoSpireTA)
            Assert.Equal(500.0F, letto.ValoreMassimoRitrasmesso)
            Assert.True(letto.IsFreqCompensata)
        Finally
            If File.Exists(percorso) Then File.Delete(percorso)
        End Try
    End Sub

    ''' <summary>
    ''' The S311's Test page shows the cold junction's temperature (register 44, in 1/256 °C: 6400 is 25 °C) under
    ''' "Temp giunto freddo".
    ''' </summary>
    <Fact>
    Public Sub S311_PaginaTest_GiuntoFreddoInGradi()
        Dim m As S311 = DirectCast(nuovo(25), S311)
        m.Registri(S311.NReg.TEMP_CJ_SHORT).Valore = 6400
        Dim log As New Landador.McLog.Log("ZnetCore.Tests", Path.Combine(Path.GetTempPath(), "znetcore_tests.log"), Nothing)
        Using pagina As New ctlS311_Test(Nothing, m, log)
            ' What a reading of the running test shows.
            GetType(ctlS311_Test).GetMethod("aggiornaDati", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(pagina, {m})
            Assert.Equal((25.0).ToString("0.00"), pagina.Controls.Find("lblTempGiuntoFreddo", True)(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub S401_DisplayRiscrittoDalDataSetConservaIlModo()
        ' An S401 master with every slot free (255), as its screens receive it.
        Dim m As New S401
        For i As Integer = 0 To S401.NReg.VIEW + S401.NUM_VIEW \ 2 - 1
            m.Registri.Add(New Registro()).Valore = -1
        Next
        m.ToDataSet()
        With m.DataSetS401
            Assert.Equal(0, .View.Count)
            .View.AddViewRow(True, S401.ViewModeEnum.CifreDecimali_2, 0)
            .View.AddViewRow(False, S401.ViewModeEnum.Automatico, 21)
        End With
        ' What ctlS401's Salva writes into the registers, then reads back.
        m.FromDataSet()
        m.ToDataSet()
        With m.DataSetS401.View
            Assert.Equal(2, .Count)
            Assert.Equal(S401.ViewModeEnum.CifreDecimali_2, CType(.Item(0).Mode, S401.ViewModeEnum))
            Assert.Equal(CByte(0), .Item(0).Data_ID)
            Assert.True(.Item(0).Enabled)
            Assert.Equal(S401.ViewModeEnum.Automatico, CType(.Item(1).Mode, S401.ViewModeEnum))
            Assert.Equal(CByte(21), .Item(1).Data_ID)
            Assert.False(.Item(1).Enabled)
        End With
    End Sub

    <Fact>
    Public Sub S401_ScritturaConIndirizzoAltoInSlotLibero_Salvata()
        ' A free write slot (255) reads as type 6; the new write's own type must count, not that one.
        Dim m As New S401
        For i As Integer = 0 To S401.NReg.VIEW + S401.NUM_VIEW \ 2 - 1
            m.Registri.Add(New Registro()).Valore = -1
        Next
        m.ToDataSet()
        m.DataSetS401.Scritture.AddScrittureRow(1, 6000, 4, 0, False, False, 0, False, 0, 0, 0)
        m.FromDataSet()
        m.ToDataSet()
        With m.DataSetS401.Scritture
            Assert.Equal(1, .Count)
            Assert.Equal(6000, .Item(0).Address)
            Assert.Equal(4, .Item(0).Type)
        End With
    End Sub

    <Fact>
    Public Sub S401_FunzioneRimossa_ScrittureEDisplayDelleSeguentiScalano()
        Dim m As New S401
        With m.DataSetS401
            For f As Integer = 0 To 2
                .Funzioni.Rows.Add(.Funzioni.NewFunzioniRow())
            Next
            ' Function 2 (ID 22) is sent by a write and shown on the display; function 0 by neither.
            .Scritture.AddScrittureRow(1, 100, 4, 22, False, False, 0, False, 0, 0, 0)
            .View.AddViewRow(True, 0, 22)
        End With
        m.RemoveFunzione(0)
        With m.DataSetS401
            Assert.Equal(2, .Funzioni.Count)
            Assert.Equal(CByte(21), .Scritture(0).Data_ID)
            Assert.Equal(CByte(21), .View(0).Data_ID)
        End With
    End Sub

    ''' <summary>
    ''' A read whose source, picked with "Seleziona variabile", is a user module's UDINT counter (two
    ''' registers) is set up as a 32-bit read, as for a DINT one; the type list's IDs are Integer.
    ''' </summary>
    <Fact>
    Public Sub S401_LetturaDaVariabileUDINT_Int32()
        Dim u As Modulo = nuovo(Config.TipoModulo.GENERICO)
        u.Variables.Add(New Variabili.Variable With {.Nome = "Conta", .TipoDato = Variabili.TipiDatoVar.UDINT, .IsPlcINI = True, .Enabled = True})
        Dim m As New S401
        For i As Integer = 0 To S401.NReg.VIEW + S401.NUM_VIEW \ 2 - 1
            m.Registri.Add(New Registro()).Valore = -1
        Next
        m.ToDataSet()
        Using frm As New frmS401Letture(u.TWS, m, -1)
            frm.Show()
            Dim tm As New Timer With {.Interval = 200}
            AddHandler tm.Tick, Sub()
                                    For Each f As Form In Application.OpenForms
                                        If TypeOf f Is Finestre.frmSceltaVariabile AndAlso f.Visible Then
                                            tm.Stop()
                                            DirectCast(f.Controls.Find("grd", True)(0), C1.Win.C1TrueDBGrid.C1TrueDBGrid).SelectedRows.Add(0)
                                            f.DialogResult = DialogResult.OK
                                            Exit For
                                        End If
                                    Next
                                End Sub
            tm.Start()
            DirectCast(frm.Controls.Find("btnSelezionaVariabile", True)(0), Button).PerformClick()
            Assert.Equal("Conta", frm.Controls.Find("lblVariableNumber", True)(0).Text)
            Assert.Equal(CInt(S401.InputTypeEnum.Int_32), CInt(DirectCast(frm.Controls.Find("cmbDataType", True)(0), ComboBox).SelectedValue))
        End Using
    End Sub

End Class

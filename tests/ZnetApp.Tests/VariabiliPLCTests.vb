Imports System.Reflection
Imports Xunit

''' <summary>
''' The dialogs and panels that add PLC and S7 variables to a CPU project.
''' </summary>
Public Class VariabiliPLCTests

    Private Shared Function NuovaTWS() As ZNET.TWS
        Ambiente.Prepara()
        ZNET.Config.Init(False, Nothing)
        Return New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
    End Function

    ''' <summary>
    ''' A series of OPC variables whose first offset is typed as the next free one gets one offset
    ''' per variable, none shared.
    ''' </summary>
    <Fact>
    Public Sub SerieConOffsetDigitato_NessunOffsetCondiviso()
        Dim t As ZNET.TWS = NuovaTWS()
        Using frm As New ZNET.Finestre.frmAddVarPLC(t, False)
            frm.Show()
            Application.DoEvents()
            frm.Controls.Find("txtNome", True)(0).Text = "MOT"
            DirectCast(frm.Controls.Find("chkOPC", True)(0), CheckBox).Checked = True
            DirectCast(frm.Controls.Find("txtOffset", True)(0), NumericUpDown).Value = 2
            DirectCast(frm.Controls.Find("chkMultiple", True)(0), CheckBox).Checked = True
            DirectCast(frm.Controls.Find("nudA", True)(0), NumericUpDown).Value = DirectCast(frm.Controls.Find("nudDa", True)(0), NumericUpDown).Value + 2
            DirectCast(frm.Controls.Find("btnOK", True)(0), Button).PerformClick()
            Dim offsets As List(Of Integer) = frm.VariabiliNuove.Select(Function(v) v.Offset).ToList()
            Assert.Equal(New Integer() {2, 3, 4}, offsets)
        End Using
    End Sub

    ''' <summary>
    ''' Importing a file whose header is not the export's leaves the data area's variables as they were.
    ''' </summary>
    <Fact>
    Public Sub ImportS7ConIntestazioneErrata_TieneLeVariabili()
        Dim t As ZNET.TWS = NuovaTWS()
        Dim area As New ZNET.S7.S7_DataArea(t)
        area.Variables.Add(New ZNET.Variabili.Variable With {.Nome = "Livello", .TipoDato = ZNET.Variabili.TipiDatoVar.INT, .Enabled = True})
        Using ctl As New ZNET.Finestre.ctlVariablesS7(t)
            GetType(ZNET.Finestre.ctlVariablesS7).GetMethod("doImport", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, New Object() {area, "Nome;Tipo" & vbCrLf & "Pressione;INT" & vbCrLf})
        End Using
        Assert.Equal("Livello", area.Variables.Single().Nome)
    End Sub

    ''' <summary>
    ''' A variable whose description holds a semicolon is exported and imported back into a data area with it.
    ''' </summary>
    <Fact>
    Public Sub EsportaEImportaS7_DescrizioneConPuntoEVirgola()
        Dim t As ZNET.TWS = NuovaTWS()
        Dim area As New ZNET.S7.S7_DataArea(t)
        area.Variables.Add(New ZNET.Variabili.Variable With {.Nome = "Livello", .TipoDato = ZNET.Variabili.TipiDatoVar.INT, .Enabled = True, .Descrizione = "Vasca 1; ingresso"})
        Dim nuova As New ZNET.S7.S7_DataArea(t)
        Using ctl As New ZNET.Finestre.ctlVariablesS7(t)
            Dim tipo As Type = GetType(ZNET.Finestre.ctlVariablesS7)
            Dim s As Object = tipo.GetMethod("getExportStr", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, New Object() {area})
            tipo.GetMethod("doImport", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, New Object() {nuova, s})
        End Using
        Assert.Equal("Vasca 1; ingresso", nuova.Variables.Single().Descrizione)
    End Sub

End Class

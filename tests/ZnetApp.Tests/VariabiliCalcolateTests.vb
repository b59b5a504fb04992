Imports System.Reflection
Imports Xunit

''' <summary>
''' The calculated variables panel (ctlVariabiliCalcolate) of a CPU project.
''' </summary>
Public Class VariabiliCalcolateTests

    ''' <summary>
    ''' A double click on a row opens an editor on the cell and the edit dialog; the calculation and the
    ''' description changed there are what the grid keeps and Applica stores.
    ''' </summary>
    <Fact>
    Public Sub RigaModificataDalDialogo_TieneCalcoloEDescrizione()
        Ambiente.Prepara()
        ZNET.Config.Init(False, Nothing)
        ' The log goes to a file in the temp folder; the project gets one variable and one
        ' calculated variable on it.
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        t.Variables.Add(New ZNET.Variabili.Variable With {.Nome = "Livello", .TipoDato = ZNET.Variabili.TipiDatoVar.INT, .Enabled = True})
        ' This is row 0 of the grid, a Min of Livello described as Vecchia.
        t.Telecontrollo.VariabiliCalcolate.Add(New ZNET.Variabili.Variable With {.Nome = "Livello_Min", .NomeVar = "Livello", .Calcolo = ZNET.Variabili.TipoCalcolo.Min, .Descrizione = "Vecchia"})
        Using frm As New Form With {.Width = 1000, .Height = 600}
            Dim ctl As New ZNET.Finestre.ctlVariabiliCalcolate(t) With {.Dock = DockStyle.Fill}
            frm.Controls.Add(ctl)
            frm.Show()
            ' Lets the shown form finish its layout so that the grid has its row and a cell
            ' rectangle to click.
            Application.DoEvents()
            Dim grd As DataGridView = DirectCast(ctl.Controls.Find("grd", True)(0), DataGridView)
            Dim cella As DataGridViewCell = grd.Rows(0).Cells("Calcolo")
            grd.CurrentCell = cella
            grd.BeginEdit(True)
            ' the edit dialog, once it shows, gets Max, the new description and OK
            Dim tm As New Timer With {.Interval = 200}
            ' The dialog is modal, so the double click below does not return until it closes; this
            ' timer, ticking in the dialog's own message loop, fills it in.
            AddHandler tm.Tick, Sub()
                                    For Each f As Form In Application.OpenForms
                                        If TypeOf f Is ZNET.frmEditVariabileCalcolata AndAlso f.Visible Then
                                            tm.Stop()
                                            ' The enum value is used as the index, so this needs
                                            ' the combo's items in the order of TipoCalcolo.
                                            DirectCast(f.Controls.Find("cmbTipoCalcolo", True)(0), ComboBox).SelectedIndex = ZNET.Variabili.TipoCalcolo.Max
                                            f.Controls.Find("txtDescrizione", True)(0).Text = "Nuova"
                                            DirectCast(f.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                            Exit For
                                        End If
                                    Next
                                End Sub
            tm.Start()
            Dim r As Rectangle = grd.GetCellDisplayRectangle(cella.ColumnIndex, 0, False)
            ' OnMouseDoubleClick is protected, so it is invoked by reflection, at a point 2 pixels
            ' inside the cell so that the hit test lands on it.
            GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grd, New Object() {New MouseEventArgs(MouseButtons.Left, 2, r.X + 2, r.Y + 2, 0)})
            tm.Dispose()
            ' Commits the edit so the cell value and the grid's data hold the choice from the
            ' dialog.
            grd.EndEdit()
            Assert.Equal("Max", grd.Rows(0).Cells("Calcolo").Value)
            DirectCast(ctl.Controls.Find("btnApplica", True)(0), Button).PerformClick()
        End Using
        With t.Telecontrollo.VariabiliCalcolate(0)
            ' The name follows the calculation: Livello_Min turned into Livello_Max.
            Assert.Equal("Livello_Max", .Nome)
            Assert.Equal(ZNET.Variabili.TipoCalcolo.Max, .Calcolo)
            Assert.Equal("Nuova", .Descrizione)
        End With
    End Sub

    ''' <summary>
    ''' A row deleted and not yet applied is left out of the export; the other rows are written.
    ''' </summary>
    <Fact>
    Public Sub EsportaConRigaCancellata_ScriveLeAltre()
        Ambiente.Prepara()
        ZNET.Config.Init(False, Nothing)
        Dim t As New ZNET.TWS(New Landador.McLog.Log("ZnetApp.Tests", IO.Path.Combine(IO.Path.GetTempPath(), "znetapp_tests.log"), Nothing))
        Dim tabella As New ZNET.DS.DsVariabili.VarCalcolataDataTable()
        tabella.AddVarCalcolataRow("Livello_Min", "Minimo", "Min", "Livello")
        tabella.AddVarCalcolataRow("Livello_Max", "Massimo", "Max", "Livello")
        ' AcceptChanges leaves both rows Unchanged, so Delete marks row 0 as Deleted and keeps it
        ' in the table instead of removing it.
        tabella.AcceptChanges()
        tabella(0).Delete()
        Using ctl As New ZNET.Finestre.ctlVariabiliCalcolate(t)
            ' getExportStr is private, so it is called by reflection with the table given
            ' directly, not with the grid's data.
            Dim testo As String = CStr(GetType(ZNET.Finestre.ctlVariabiliCalcolate).GetMethod("getExportStr", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, New Object() {tabella}))
            ' The columns come in the order Name, NomeVar, Calcolo, Description, not the order of
            ' AddVarCalcolataRow's arguments, and every line ends with CRLF, the last included.
            Assert.Equal("Name;NomeVar;Calcolo;Description" & vbCrLf & "Livello_Max;Livello;Max;Massimo" & vbCrLf, testo)
        End Using
    End Sub

End Class

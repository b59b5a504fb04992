Imports System.IO
Imports System.Reflection
Imports System.Resources
Imports Xunit
Imports ZNET
Imports ZNET.Variabili

''' <summary>
''' The PLC variables panel and the variable chooser of the core, as the main form and the alarm
''' and calculated-variable dialogs open them, and the texts their checks show.
''' </summary>
Public Class VariabiliTests

    ''' <summary>A timer that, once a dialog of type T shows, writes testo in its box and presses OK.</summary>
    Private Shared Function rispondi(Of T As Form)(ByVal casella As String, ByVal testo As String) As Timer
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms
                                    If TypeOf f Is T AndAlso f.Visible Then
                                        tm.Stop()
                                        f.Controls.Find(casella, True)(0).Text = testo
                                        DirectCast(f.Controls.Find("btnOK", True)(0), Button).PerformClick()
                                        Exit For
                                    End If
                                Next
                            End Sub
        tm.Start()
        Return tm
    End Function

    Private Shared Function progetto(ByVal ParamArray nomi() As String) As TWS
        If Config.Costante Is Nothing Then Config.Init(True)
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "znetcore_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim t As New TWS(New Landador.McLog.Log("ZnetCore.Tests", Path.Combine(cartella, "log.txt"), Nothing))
        Assert.Equal(TWS.ReadResults.OK, t.Leggi(Path.Combine(cartella, "Var.znet"), True, TWS.TargetType.Z_TWS4))
        For i As Integer = 0 To nomi.Length - 1
            t.Variables.Add(New Variable With {.Nome = nomi(i), .TipoDato = TipiDatoVar.INT, .Offset = i, .Enabled = True})
        Next
        Return t
    End Function

    ''' <summary>
    ''' The Delete key removes the selected row through the grid's data manager, which deletes the
    ''' table row; Applica then writes the remaining variables only. Each row keeps its own variable, also
    ''' when two share a name: Applica writes each row's description to its own, Delete takes out only its own.
    ''' </summary>
    <Fact>
    Public Sub VariabiliPLC_RigaCancellata_EsceDalProgettoAdApplica()
        Dim t As TWS = progetto("LivelloSerbatoio", "LivelloSerbatoio")
        Using frm As New Form
            Dim ctl As New Finestre.ctlVariablesPLC(t)
            frm.Controls.Add(ctl)
            frm.Show()
            Application.DoEvents()
            Dim grd As DataGridView = DirectCast(ctl.Controls.Find("grd", True)(0), DataGridView)
            Assert.Equal(2, grd.Rows.Count)
            grd.Rows(0).Cells("Descrizione").Value = "Livello serbatoio acqua"
            grd.Rows(1).Cells("Descrizione").Value = "Portata pompa ingresso"
            ctl.Salva()
            Assert.Equal({"Livello serbatoio acqua", "Portata pompa ingresso"}, t.Variables.Select(Function(v) v.Descrizione))

            grd.Rows(1).Selected = True
            DirectCast(grd.BindingContext(grd.DataSource), CurrencyManager).RemoveAt(1)
            Assert.True(ctl.Modificato)

            ctl.Salva()
            Assert.Equal(1, t.Variables.Count)
            Assert.Equal("Livello serbatoio acqua", t.Variables(0).Descrizione)
        End Using
    End Sub

    ''' <summary>
    ''' The PLC variables page worked with the mouse and the keys: a click on the current row's Nome opens
    ''' no editor; after a description edited (Return) and another edit left with Escape, a click on a row
    ''' and Delete take that row out; a unit then edited (Return) still shows after Aggiungi adds a
    ''' variable, and Applica writes the edited description and unit with the new variable, without the
    ''' deleted one. Clicks go to the grid's window procedure, keys to the control that holds the focus, as
    ''' Mono's message loop hands them on.
    ''' </summary>
    <Fact>
    Public Sub VariabiliPLC_DopoModificaEEscape_ClicEDeleteCancellaLaRiga()
        Dim t As TWS = progetto("Livello", "Pressione")
        Using frm As New Form With {.Width = 1000, .Height = 400}
            Dim ctl As New Finestre.ctlVariablesPLC(t) With {.Dock = DockStyle.Fill}
            frm.Controls.Add(ctl)
            frm.Show()
            Application.DoEvents()
            Dim grd As DataGridView = DirectCast(ctl.Controls.Find("grd", True)(0), DataGridView)
            Dim wndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic)
            Dim clic = Sub(riga As Integer, colonna As String)
                           Dim r As Rectangle = grd.GetCellDisplayRectangle(grd.Columns(colonna).Index, riga, False)
                           Dim lp As New IntPtr(((r.Y + 5) << 16) Or (r.X + 5))
                           wndProc.Invoke(grd, New Object() {Message.Create(grd.Handle, &H201, New IntPtr(1), lp)})
                           wndProc.Invoke(grd, New Object() {Message.Create(grd.Handle, &H202, IntPtr.Zero, lp)})
                       End Sub
            Dim tasto = Sub(k As Keys)
                            Dim c As Control = frm
                            While c IsNot Nothing AndAlso Not c.Focused
                                c = c.Controls.Cast(Of Control).FirstOrDefault(Function(f) f.ContainsFocus)
                            End While
                            If c Is Nothing Then Return
                            Dim m As Message = Message.Create(c.Handle, &H100, New IntPtr(k), IntPtr.Zero)
                            If c.PreProcessControlMessage(m) <> PreProcessControlState.MessageProcessed Then wndProc.Invoke(c, New Object() {m})
                        End Sub
            clic(0, "Nome")
            Assert.False(grd.IsCurrentCellInEditMode)
            clic(0, "Descrizione")
            clic(0, "Descrizione")
            grd.EditingControl.Text = "Livello serbatoio"
            tasto(Keys.Return)
            clic(1, "Descrizione")
            clic(1, "Descrizione")
            tasto(Keys.Escape)
            clic(1, "Nome")
            tasto(Keys.Delete)
            Assert.Equal(1, grd.Rows.Count)
            clic(0, "UdM")
            clic(0, "UdM")
            grd.EditingControl.Text = "m3/h"
            tasto(Keys.Return)
            ' the Aggiungi dialog, once it shows, gets a name and OK
            Dim tm As Timer = rispondi(Of Finestre.frmAddVarPLC)("txtNome", "Portata")
            DirectCast(ctl.Controls.Find("btnAggiungi", True)(0), Button).PerformClick()
            tm.Dispose()
            Assert.Equal({"Livello", "Portata"}, grd.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Nome").Value)))
            Assert.Equal("m3/h", grd.Rows(0).Cells("UdM").Value)
            DirectCast(ctl.Controls.Find("btnApplica", True)(0), Button).PerformClick()
            Assert.Equal({"Livello", "Portata"}, t.Variables.Select(Function(v) v.Nome))
            Assert.Equal("Livello serbatoio", t.Variables(0).Descrizione)
            Assert.Equal("m3/h", t.Variables(0).UdM)
        End Using
    End Sub

    ''' <summary>
    ''' The older PLC variables window (frmVariablesPLC) writes an edited row back with the type the row shows:
    ''' a REAL variable whose description is edited stays REAL.
    ''' </summary>
    <Fact>
    Public Sub VariabiliPLCPrecedente_RigaModificata_TieneIlTipoDato()
        Dim t As TWS = progetto()
        t.Variables.Add(New Variable With {.Nome = "Livello", .TipoDato = TipiDatoVar.REAL})
        Using frm As New frmVariablesPLC(t)
            frm.Show()
            Application.DoEvents()
            Dim grd As DataGridView = DirectCast(frm.Controls.Find("grd", True)(0), DataGridView)
            DirectCast(grd.DataSource, DS.DsVariabili).VarTable(0).Descrizione = "Serbatoio"
            frm.Modificato = True
            frm.Salva()
            Assert.Equal("Serbatoio", t.Variables(0).Descrizione)
            Assert.Equal(TipiDatoVar.REAL, t.Variables(0).TipoDato)
        End Using
    End Sub

    ''' <summary>"Scelta variabile" hands back the name of the chosen row.</summary>
    <Fact>
    Public Sub SceltaVariabile_RestituisceIlNome()
        Dim t As TWS = progetto("Livello", "Pressione")
        Using frm As New Finestre.frmSceltaVar(t, True, True, False)
            frm.Show()
            Application.DoEvents()
            Dim grd As C1.Win.C1TrueDBGrid.C1TrueDBGrid = DirectCast(frm.Controls.Find("grd", True)(0), C1.Win.C1TrueDBGrid.C1TrueDBGrid)
            grd.Row = 1
            grd.SelectedRows.Add(1)
            Assert.Equal("Pressione", frm.VariabileSelezionata)
        End Using
    End Sub

    ''' <summary>
    ''' An existing alarm edited from the grid: a double click opens an editor on the cell and the
    ''' edit dialog; the dialog's new description is what the grid shows and Applica stores.
    ''' </summary>
    <Fact>
    Public Sub Allarme_ModificatoDallaGriglia_TieneLaNuovaDescrizione()
        Dim t As TWS = progetto("Livello")
        t.Telecontrollo.AllarmiDigitali.Add(New AllarmeDigitale With {.Nome = "All1", .NomeVar = "Livello", .Descrizione = "Vecchia"})
        Using frm As New Form With {.Width = 1000, .Height = 600}
            Dim ctl As New Finestre.ctlAllarmi(t) With {.Dock = DockStyle.Fill}
            frm.Controls.Add(ctl)
            frm.Show()
            Application.DoEvents()
            Dim grd As DataGridView = DirectCast(ctl.Controls.Find("grdDigitali", True)(0), DataGridView)
            Dim cella As DataGridViewCell = grd.Rows(0).Cells("Descrizione")
            grd.CurrentCell = cella
            grd.BeginEdit(True)
            ' the edit dialog, once it shows, gets the new text and OK
            Dim tm As Timer = rispondi(Of frmEditAllarmeDigitale)("txtDescrizione", "Nuova")
            Dim r As Rectangle = grd.GetCellDisplayRectangle(cella.ColumnIndex, 0, False)
            GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grd, New Object() {New MouseEventArgs(MouseButtons.Left, 2, r.X + 2, r.Y + 2, 0)})
            tm.Dispose()
            DirectCast(ctl.Controls.Find("btnApplica", True)(0), Button).PerformClick()
            Assert.Equal("Nuova", t.Telecontrollo.AllarmiDigitali(0).Descrizione)
        End Using
    End Sub

    ''' <summary>Every text the core reads from its string tables is there (the checks format it).</summary>
    <Fact>
    Public Sub TabelleDiTesti_OgniTestoLettoEsiste()
        Dim mancano As New List(Of String)
        For Each tipo As Type In GetType(TWS).Assembly.GetTypes()
            Dim rm As PropertyInfo = tipo.GetProperty("ResourceManager", BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
            If rm Is Nothing OrElse rm.PropertyType IsNot GetType(ResourceManager) Then Continue For
            For Each p As PropertyInfo In tipo.GetProperties(BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic)
                If p.PropertyType Is GetType(String) AndAlso p.GetValue(Nothing) Is Nothing Then mancano.Add(tipo.Name & "." & p.Name)
            Next
        Next
        Assert.Empty(mancano)
        Assert.Contains("{0}", TestiNs.TestiLoc.Allarme.NomeVariabileErrato)
    End Sub

End Class

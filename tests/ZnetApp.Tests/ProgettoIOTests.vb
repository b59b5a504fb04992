Imports System.IO
Imports System.Reflection
Imports Xunit
Imports ZNET

''' <summary>
''' The project jobs of ZNET.exe on an I/O project: the name check of the new-project wizard and
''' of Save As, and the modules added and removed through the main form's menus.
''' </summary>
Public Class ProgettoIOTests

    ''' <summary>
    ''' The name starts empty, which the name check refuses: the buttons that create the project
    ''' start disabled and follow the name as it changes.
    ''' </summary>
    <Fact>
    Public Sub NomeVuoto_NessunProgettoCreato()
        Ambiente.Prepara()
        If Config.Costante Is Nothing Then Config.Init(False, Nothing)
        Dim log As New Landador.McLog.Log("ZnetApp.Tests", Path.Combine(Path.GetTempPath(), "ZnetApp.Tests.log"), Nothing)
        Using wiz As New Finestre.frmNuovoProgettoWiz(log), salva As New Finestre.frmSalvaConNome(log)
            wiz.Show()
            salva.Show()
            Dim ok As Control = salva.Controls.Find("btnOK", True)(0)
            Assert.False(wiz.btnProjectIO.Enabled)
            Assert.False(wiz.btnProjectCPU.Enabled)
            Assert.False(ok.Enabled)

            wiz.txtNomeProgetto.Text = "Prova1"
            salva.Controls.Find("txtNomeProgetto", True)(0).Text = "Prova1"
            Assert.True(wiz.btnProjectIO.Enabled)
            Assert.True(ok.Enabled)

            wiz.txtNomeProgetto.Text = String.Empty
            Assert.False(wiz.btnProjectIO.Enabled)
        End Using
    End Sub

    ''' <summary>
    ''' An I/O project opened by the main form reaches its modules on the line, not through a TWS.
    ''' Two modules added as the Aggiungi modulo menu adds them, then the first removed through its
    ''' Elimina modulo entry: one tile and one entry are left, for the second module.
    ''' </summary>
    <Fact>
    Public Sub ProgettoIO_ModuliAggiuntiEdEliminati_IlMenuSegue()
        Ambiente.Prepara()
        modMain.Init()
        Dim frm As Finestre.frmMain = modMain.FormMain
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "ZnetApp.Tests." & System.Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(cartella)
        Dim file As String = Path.Combine(cartella, "Prova.znetio")
        Dim t As New TWS(modMain.MainLog)
        Assert.Equal(TWS.ReadResults.OK, t.Leggi(file, True, TWS.TargetType.TWS_NONE))
        t.Salva(file)
        Try
            ' The form's Load fills the tree icons first; it is not shown, since its Load would open
            ' the runner's first argument as a project.
            GetType(Finestre.frmMain).GetMethod("caricaIconeTV", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, Nothing)
            GetType(Finestre.frmMain).GetMethod("apriProgetto", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(String)}, Nothing).Invoke(frm, {file})
            Dim tws As TWS = modMain.PlcTWS
            Assert.Equal(Config.TipiProgetto.ZNETIO, tws.TipoProgetto)
            Assert.False(tws.Opzioni.ZprogIsEthernet)

            For indirizzo As Integer = 1 To 2
                frm.AggiungiModulo(tws.AggiungiModulo(Config.TipoModulo.ZDIN, indirizzo, 0))
                frm.AggiornaModuli()
            Next
            Assert.Equal(2, frm.miEliminaModulo.DropDownItems.Count)

            frm.miEliminaModulo.DropDownItems(0).PerformClick()
            Assert.Equal(1, tws.Moduli.Count)
            Assert.Equal(2, tws.Moduli(0).Indirizzo)
            Assert.Equal(1, frm.miEliminaModulo.DropDownItems.Count)
            Assert.Contains(tws.Moduli(0).StrNomeIndirizzo, frm.miEliminaModulo.DropDownItems(0).Text)

            ' The tile of the module left is wide enough for its name.
            Dim tile = frm.pnlAlto.Controls.OfType(Of Controlli.ButtonModulo).Single(Function(b) b.Modulo Is tws.Moduli(0))
            Dim nome As Control = tile.Controls.Find("lblUserName", True)(0)
            Assert.True(nome.Right <= nome.Parent.ClientSize.Width)

            frm.miEliminaModulo.DropDownItems(0).PerformClick()
            Assert.Equal(0, tws.Moduli.Count)
            Assert.Equal(0, frm.miEliminaModulo.DropDownItems.Count)
        Finally
            frm.Dispose()
            Directory.Delete(cartella, True)
        End Try
    End Sub

    ''' <summary>
    ''' Every module's Test page, as the module's panel shows it once the page's own code has set its texts: each
    ''' numbered reading, LED, check box and new-value box stands on the row of the caption with its own number (its
    ''' own text, the Send button after it, or the label at its left, "Valore 1 / 2" naming its boxes in order), the
    ''' same number or the next for the whole series, as the code counts them, and in the order of the numbers; a
    ''' Send button sends the box it stands after.
    ''' </summary>
    <Fact>
    Public Sub PagineTest_OgniLetturaStaSullaRigaDelSuoNumero()
        Ambiente.Prepara()
        modMain.Init()      ' the pages' tests run through the program's AsyncOp
        Dim log As Landador.McLog.Log = modMain.MainLog
        Dim progetto As String = Path.Combine(Path.GetTempPath(), "ZnetApp.Tests." & System.Guid.NewGuid.ToString("N") & ".znetio")
        Dim t As New TWS(log)
        Assert.Equal(TWS.ReadResults.OK, t.Leggi(progetto, True, TWS.TargetType.TWS_NONE))
        File.Delete(progetto)
        Dim errori As New List(Of String), pagine As Integer
        For Each imp In Config.ImpostazioniModuli.Moduli.Concat(Config.ImpostazioniModuli.ModuliRTU).ToList()
            Dim m As Moduli.Modulo = t.AggiungiModulo(imp.Tipo, 0, imp.Versione)
            Using f As New Form With {.ClientSize = New Size(1200, 900)}, pannello As New Finestre.ctlModulo(t, m, log) With {.Dock = DockStyle.Fill}
                f.Controls.Add(pannello)
                f.Show()
                Dim tp As TabPage = pannello.TC.TabPages("tpTest")
                If tp Is Nothing OrElse tp.Controls.Count = 0 Then Continue For
                pannello.TC.SelectedTab = tp
                Application.DoEvents()
                Dim pagina As Control = tp.Controls(0)
                pagina.Visible = True
                pagine += 1
                ControllaPagina(pagina, m, errori)
            End Using
        Next
        modMain.FormMain.Dispose()
        Assert.True(pagine >= 38, pagine & " pages")
        Assert.True(errori.Count = 0, String.Join(vbLf, errori))
    End Sub

    ''' <summary>
    ''' The ZC24DI's and ZC16DI8DO's Prog page, after its own code has numbered the CH captions:
    ''' the preset typed in the box on the row of "CH n" is the one sent for counter n.
    ''' </summary>
    <Theory>
    <InlineData(Config.TipoModulo.ZC24DI)>
    <InlineData(Config.TipoModulo.ZC16DI8DO)>
    Public Sub PaginaProg_IlPresetSullaRigaDiCHnVaAlContatoreN(tipo As Config.TipoModulo)
        Ambiente.Prepara()
        modMain.Init()      ' closing the panel cancels its test through the program's AsyncOp
        Dim log As Landador.McLog.Log = modMain.MainLog
        Dim t As New TWS(log)
        Dim m As Moduli.Modulo = t.AggiungiModulo(tipo, 0, 0)
        Using f As New Form With {.ClientSize = New Size(1200, 900)}, pannello As New Finestre.ctlModulo(t, m, log) With {.Dock = DockStyle.Fill}
            f.Controls.Add(pannello)
            f.Show()
            Dim pagina As Control = pannello.TC.TabPages("tpProg").Controls(0)
            Dim gb As Control = pagina.Controls.Find("gbIngressi", True)(0)
            Dim caselle = gb.Controls.OfType(Of NumericUpDown)().ToList()
            For n As Integer = 1 To 8
                Dim l As Control = gb.Controls.OfType(Of Label)().Single(Function(x) x.Text = "CH " & n)
                caselle.Single(Function(c) Math.Abs(c.Top - l.Top) <= 8).Value = 100 + n
            Next
            DirectCast(pagina, IctlModulo).CtlToModulo(m)
        End Using
        modMain.FormMain.Dispose()
        For n As Integer = 1 To 8
            Assert.Equal(CUInt(100 + n), CallByName(m, "PresetCounter", CallType.Get, n - 1))
        Next
    End Sub

    Private Shared Function Numero(testo As String) As Integer?
        Dim m = System.Text.RegularExpressions.Regex.Match(If(testo, ""), "(\d+)\D*$")
        Return If(m.Success, CType(Integer.Parse(m.Groups(1).Value), Integer?), Nothing)
    End Function

    Private Shared Sub ControllaPagina(pagina As Control, m As Moduli.Modulo, errori As List(Of String))
        Dim tutti As New List(Of Control)
        Dim raccogli As Action(Of Control) = Sub(p)
                                                  For Each c As Control In p.Controls
                                                      tutti.Add(c)
                                                      If Not (TypeOf c Is Controlli.Led OrElse TypeOf c Is NumericUpDown OrElse TypeOf c Is UserControl) Then raccogli(c)
                                                  Next
                                              End Sub
        raccogli(pagina)
        Dim r = Function(c As Control) New Rectangle(pagina.PointToClient(c.PointToScreen(Point.Empty)), c.Size)
        Dim testo = Function(c As Control) If(TypeOf c Is Controlli.Led, DirectCast(c, Controlli.Led).Testo, c.Text)
        Dim lettura = Function(c As Control) TypeOf c Is Controlli.Led OrElse TypeOf c Is CheckBox OrElse TypeOf c Is NumericUpDown OrElse
                          TypeOf c Is TextBox OrElse (TypeOf c Is Label AndAlso DirectCast(c, Label).BorderStyle <> BorderStyle.None)
        Dim riga = Function(c As Control) tutti.Where(Function(x) x.Parent Is c.Parent AndAlso x IsNot c AndAlso
                                                          Math.Abs(r(x).Top + r(x).Height / 2 - r(c).Top - r(c).Height / 2) <= 8).ToList()
        Dim nome = pagina.GetType().Name & "."
        ' LEDs the code walks in tab order (GetNextControl) from a first of no series (Diag1, no Diag2) count by that
        ' walk, up to the next such first, not by their names (Diag1, LedCanale2, Led1...: 1, 2, 5...)
        Dim primo = Function(c As Control) TypeOf c Is Controlli.Led AndAlso c.Name Like "*[!0-9]1" AndAlso
                        c.Parent.Controls.Find(c.Name.Remove(c.Name.Length - 1) & "2", False).Length = 0
        Dim passo As New Dictionary(Of Control, Integer)
        For Each p In tutti.Where(primo).ToList()
            Dim c As Control = p, k As Integer = 1
            Do
                passo(c) = k : k += 1
                c = pagina.GetNextControl(c, True)
            Loop While TypeOf c Is Controlli.Led AndAlso Not primo(c)
        Next
        Dim serie = tutti.Where(Function(c) (lettura(c) OrElse TypeOf c Is Button) AndAlso c.Name <> "" AndAlso Char.IsDigit(c.Name.Last())).
            GroupBy(Function(c) (c.Parent, c.Name.TrimEnd("0123456789".ToCharArray()))).Where(Function(g) g.Count() > 1)
        For Each s In serie
            Dim scarti As New List(Of Integer)
            Dim posto = Function(c As Control) If(passo.ContainsKey(c), passo(c), Integer.Parse(c.Name.Substring(s.Key.Item2.Length)))
            Dim membri = s.OrderBy(posto).ToList()
            For Each c In membri
                Dim n As Integer = posto(c)
                Dim num As Integer? = If(TypeOf c Is Button OrElse TypeOf c Is Controlli.Led OrElse TypeOf c Is CheckBox, Numero(testo(c)), Nothing)
                If TypeOf c Is Button AndAlso num Is Nothing Then Continue For     ' a plain Send: the round trip below checks it
                If num Is Nothing AndAlso (TypeOf c Is NumericUpDown OrElse TypeOf c Is TextBox) Then
                    Dim invia = riga(c).Where(Function(b) TypeOf b Is Button AndAlso r(b).Left >= r(c).Right - 2).OrderBy(Function(b) r(b).Left).FirstOrDefault()
                    If invia IsNot Nothing Then num = Numero(invia.Text)
                End If
                If num Is Nothing Then
                    Dim l = riga(c).Where(Function(x) TypeOf x Is Label AndAlso DirectCast(x, Label).BorderStyle = BorderStyle.None AndAlso
                                              Numero(x.Text).HasValue AndAlso r(x).Right <= r(c).Left + 2).OrderBy(Function(x) r(x).Left).LastOrDefault()
                    If l IsNot Nothing Then
                        Dim parti() As String = l.Text.Split({" / "}, StringSplitOptions.None)
                        Dim k As Integer = riga(c).Concat({c}).Where(Function(x) x.GetType() Is c.GetType() AndAlso lettura(x) AndAlso r(x).Left > r(l).Left).
                            OrderBy(Function(x) r(x).Left).ToList().IndexOf(c)
                        num = Numero(If(k < parti.Length, parti(k), l.Text))
                    End If
                End If
                If num Is Nothing Then
                    errori.Add(nome & c.Name & ": no caption with a number on its row")
                Else
                    scarti.Add(num.Value - n)
                End If
            Next
            If scarti.Distinct().Count() > 1 OrElse scarti.Any(Function(x) x <> 0 AndAlso x <> 1) Then
                errori.Add(nome & s.Key.Item2 & "*: captions' numbers less the names' " & String.Join(",", scarti))
            End If
            For Each colonna In membri.GroupBy(Function(c) r(c).Left)
                If Not colonna.Select(Function(c) r(c).Top).SequenceEqual(colonna.Select(Function(c) r(c).Top).OrderBy(Function(y) y)) Then
                    errori.Add(nome & s.Key.Item2 & "*: not in the order of their numbers")
                End If
            Next
        Next
        ' each box a button stands after holds a value of its own; the click sends that one
        Dim boxes = tutti.OfType(Of NumericUpDown).ToList()
        For i As Integer = 0 To boxes.Count - 1
            boxes(i).Value = Math.Min(boxes(i).Maximum, 301 + i)
        Next
        For Each b In tutti.OfType(Of Button)()
            Dim box = riga(b).Where(Function(x) r(x).Right <= r(b).Left + 2).OrderBy(Function(x) r(x).Left).LastOrDefault()
            If Not TypeOf box Is NumericUpDown Then Continue For
            Dim prima = m.Registri.Cast(Of Registro)().Select(Function(x) x.ValoreUnsigned).ToList()
            GetType(Button).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(b, {EventArgs.Empty})
            Dim dopo = m.Registri.Cast(Of Registro)().Select(Function(x) x.ValoreUnsigned).ToList()
            If Not Enumerable.Range(0, dopo.Count).Any(Function(i) dopo(i) <> prima(i) AndAlso dopo(i) = DirectCast(box, NumericUpDown).Value) Then
                errori.Add(nome & b.Name & " does not send " & box.Name & ", the box it stands after")
            End If
        Next
    End Sub

End Class

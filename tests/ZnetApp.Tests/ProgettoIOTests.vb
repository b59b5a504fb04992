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
    ''' The Test page of a Z10DIN, as the module's panel holds it: each reading (Valore, Tot, Misura) has at
    ''' its left, on its row, a label that names it, since the first reading overwrites what the box itself
    ''' showed; a label for several boxes reads "Valore 1 / 2", in the order of its boxes.
    ''' </summary>
    <Fact>
    Public Sub Z10DIN_PaginaTest_OgniLetturaHaLaSuaDidascalia()
        Ambiente.Prepara()
        modMain.Init()      ' the page's test runs through the program's AsyncOp
        Dim log As Landador.McLog.Log = modMain.MainLog
        Dim progetto As String = Path.Combine(Path.GetTempPath(), "ZnetApp.Tests." & System.Guid.NewGuid.ToString("N") & ".znetio")
        Dim t As New TWS(log)
        Assert.Equal(TWS.ReadResults.OK, t.Leggi(progetto, True, TWS.TargetType.TWS_NONE))
        Using pannello As New Finestre.ctlModulo(t, t.AggiungiModulo(Config.TipoModulo.Z10DIN, 3, 0), log)
            File.Delete(progetto)
            Dim etichette = pannello.Controls.Find("gbIngressi", True)(0).Controls.OfType(Of Label).ToList()
            For Each nome In Enumerable.Range(1, 10).Select(Function(i) "Valore " & i).Concat(
                    Enumerable.Range(1, 10).Select(Function(i) "Tot " & i)).Concat({"Misura 1", "Misura 2"})
                Dim box As Label = etichette.Single(Function(l) l.Name = "lbl" & nome.Replace(" ", ""))
                Dim riga = etichette.Where(Function(l) Math.Abs(l.Top - box.Top) <= 6).OrderBy(Function(l) l.Left).ToList()
                Dim didascalia As Label = riga.LastOrDefault(Function(l) l.BorderStyle = BorderStyle.None AndAlso l.Right <= box.Left)
                Assert.True(didascalia IsNot Nothing, nome & ": no label on its row")
                Dim k As Integer = riga.Where(Function(l) l.BorderStyle <> BorderStyle.None AndAlso l.Left > didascalia.Left).ToList().IndexOf(box)
                Dim parti() As String = didascalia.Text.Split({" / "}, StringSplitOptions.None)
                Assert.Equal(nome, If(k = 0, parti(0), If(k < parti.Length, parti(0).Split(" "c)(0) & " " & parti(k), didascalia.Text)))
            Next
        End Using
        modMain.FormMain.Dispose()
    End Sub

End Class

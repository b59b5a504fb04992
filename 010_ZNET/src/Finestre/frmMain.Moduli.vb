' Manages the main form's row of module buttons on pnlAlto and the menus that add, delete,
' reorder, copy and paste the modules of the project in PlcTWS, and it also launches external
' tools. Every change is made on the model first, through PlcTWS.AggiungiModulo,
' PlcTWS.EliminaModulo or the PlcTWS.Moduli list. The view then catches up: AggiungiModulo or
' EliminaModulo adds or removes one button and one "delete" menu entry, and AggiornaModuli then
' binds each button to the module at the matching position and relabels it. mPulsanti is
' positional: slot 1 holds the RTU button when there is one, and module buttons follow it in list
' order. mModuloCopiato holds the module copied by the copy commands; the paste commands and the
' context-menu enabling read it.
Imports System.ComponentModel
Imports Landador.IO
Imports Landador.Utils
Imports ZNET.Config
Imports ZNET.Controlli
Imports ZNET.Finestre.frmAlarm
Imports ZNET.Moduli
Imports ZNET.Runtime
Imports ZNET.TestiNs

Namespace Finestre
    Partial Public Class frmMain
        Inherits System.Windows.Forms.Form
        Implements IAggiornaModuli


        ''' <summary>
        ''' Rebuilds the user-module submenus each time a menu opens, in both the main "add module"
        ''' menu and the cmAggiungi context menu. The ModuliUtente submenu gets a "Generico" entry
        ''' first, then one entry per name in NomiModuliUser. The ModuliUtenteProgetto submenu gets
        ''' one entry per name in the project's own tws.NomiModuliUser.
        ''' </summary>
        Private Sub aggiungiPulsantiUser()
            ' aggiunge moduli user nel menu di aggiunta moduli
            LoadUserModule(MainLog)
            Dim index As Integer
            Dim tsmiDaCreare = CType(miAggiungiModulo.DropDownItems(ModuliUtente), ToolStripMenuItem)
            ' li elimino
            For index = 0 To tsmiDaCreare.DropDownItems.Count - 1
                ' Handlers are detached before Clear so the discarded items no longer reference
                ' this form's handler.
                RemoveHandler tsmiDaCreare.DropDownItems(index).Click, AddressOf miAggiungiModuloUserClick
            Next

            tsmiDaCreare.DropDownItems.Clear()
            tsmiDaCreare.DropDownItems.Add(TestiLoc.frmMain.Generico, Nothing, AddressOf miAggiungiModuloGenericoClick)

            For index = 0 To NomiModuliUser.Count - 1
                ' Name is set to the module name as well as Text; the enabling pass at the end of
                ' this method compares Text only.
                tsmiDaCreare.DropDownItems.Add(NomiModuliUser.Item(index), Nothing, AddressOf miAggiungiModuloUserClick).Name = NomiModuliUser.Item(index)
            Next

            tsmiDaCreare = CType(cmAggiungi.Items(ModuliUtente), ToolStripMenuItem)
            ' li elimino
            For index = 0 To tsmiDaCreare.DropDownItems.Count - 1
                RemoveHandler tsmiDaCreare.DropDownItems(index).Click, AddressOf miAggiungiModuloUserClick
            Next
            tsmiDaCreare.DropDownItems.Clear()
            tsmiDaCreare.DropDownItems.Add(TestiLoc.frmMain.Generico, Nothing, AddressOf miAggiungiModuloGenericoClick)

            For index = 0 To NomiModuliUser.Count - 1
                tsmiDaCreare.DropDownItems.Add(NomiModuliUser.Item(index), Nothing, AddressOf miAggiungiModuloUserClick).Name = NomiModuliUser.Item(index)
            Next
            ' progetto
            'prima moduli esterni + moduli esterni progetto
            Dim tws = PlcTWS

            ' Both copies of the project submenu are emptied before either is refilled; these
            ' entries get no "Generico" item and no Name.
            tsmiDaCreare = CType(miAggiungiModulo.DropDownItems(ModuliUtenteProgetto), ToolStripMenuItem)
            ' li elimino
            For index = 0 To tsmiDaCreare.DropDownItems.Count - 1
                RemoveHandler tsmiDaCreare.DropDownItems(index).Click, AddressOf miAggiungiModuloUserClick
            Next

            tsmiDaCreare.DropDownItems.Clear()
            tsmiDaCreare = CType(cmAggiungi.Items(ModuliUtenteProgetto), ToolStripMenuItem)
            ' li elimino
            For index = 0 To tsmiDaCreare.DropDownItems.Count - 1
                RemoveHandler tsmiDaCreare.DropDownItems(index).Click, AddressOf miAggiungiModuloUserClick
            Next

            tsmiDaCreare.DropDownItems.Clear()

            tsmiDaCreare = CType(miAggiungiModulo.DropDownItems(ModuliUtenteProgetto), ToolStripMenuItem)
            For index = 0 To tws.NomiModuliUser.Count - 1
                tsmiDaCreare.DropDownItems.Add(tws.NomiModuliUser.Item(index), Nothing, AddressOf miAggiungiModuloUserClick)
            Next

            tsmiDaCreare = CType(cmAggiungi.Items(ModuliUtenteProgetto), ToolStripMenuItem)
            For index = 0 To tws.NomiModuliUser.Count - 1
                tsmiDaCreare.DropDownItems.Add(tws.NomiModuliUser.Item(index), Nothing, AddressOf miAggiungiModuloUserClick)
            Next

            ' At this point tsmiDaCreare is the cmAggiungi copy, so only the context-menu project
            ' submenu is disabled when the project has no user modules.
            tsmiDaCreare.Enabled = tsmiDaCreare.DropDownItems.Count > 0

            ' abilito o disabilito i controlli
            tsmiDaCreare = CType(miAggiungiModulo.DropDownItems(ModuliUtente), ToolStripMenuItem)
            ' Starts at 1 to skip the "Generico" entry at 0. An external module whose name already
            ' appears among the project's user modules is disabled here. For example, if the
            ' project already lists "X", the entry "X" is greyed out.
            For index = 1 To tsmiDaCreare.DropDownItems.Count - 1
                tsmiDaCreare.DropDownItems(index).Enabled = Not tws.NomiModuliUser.Contains(tsmiDaCreare.DropDownItems(index).Text)
            Next

            tsmiDaCreare = CType(cmAggiungi.Items(ModuliUtente), ToolStripMenuItem)
            For index = 1 To tsmiDaCreare.DropDownItems.Count - 1
                tsmiDaCreare.DropDownItems(index).Enabled = Not tws.NomiModuliUser.Contains(tsmiDaCreare.DropDownItems(index).Text)
            Next
            tws = Nothing
        End Sub

        ''' <summary>
        ''' Rebuilding on every opening keeps the submenus in step with the current project.
        ''' </summary>
        Private Sub cmAggiungi_Opening(sender As Object, e As CancelEventArgs) Handles cmAggiungi.Opening
            aggiungiPulsantiUser()
        End Sub

        Private Sub miAggiungiModulo_DropDownOpening(sender As Object, e As EventArgs) Handles miAggiungiModulo.DropDownOpening
            aggiungiPulsantiUser()
        End Sub
        ''' <summary>
        ''' Removes all module buttons for the current project. The RTU button at slot 1 goes first,
        ''' then one module at a time from the end of tws.Moduli. EliminaModulo drops the last
        ''' button on each pass, so model and buttons shrink together.
        ''' </summary>
        Private Sub togliModuli()
            ' toglie i moduli utente dal tws chiamante
            Dim tws = PlcTWS
            Dim index As Integer

            If tws.IsRTU1 Then
                EliminaModuloRTU()
            End If

            ' The For bound is evaluated once, so the loop runs the original count even though the
            ' list shrinks. It always takes the last item, so index itself is never used.
            For index = 0 To tws.Moduli.Count - 1
                tws.EliminaModulo(tws.Moduli.Item(tws.Moduli.Count - 1))
                EliminaModulo()
            Next
            tws = Nothing
        End Sub

        ''' <summary>
        ''' Adds a standard module. The clicked item's text selects an ImpostazioniModuli entry,
        ''' which supplies the type and version. If the address dialog is cancelled, nothing
        ''' changes.
        ''' </summary>
        Private Sub miAggiungiModuloClick(sender As Object, e As EventArgs)
            ' aggiunge un modulo standard
            Dim frmAddress As New frmNewAddress(PlcTWS, MainLog)
            If frmAddress.ShowDialog() = DialogResult.OK Then
                Try
                    Dim tsmi = CType(sender, ToolStripMenuItem)
                    Dim imp = ImpostazioniModuli.GetImpostazioniModulo(tsmi.Text)
                    Dim m = PlcTWS.AggiungiModulo(imp.Tipo, frmAddress.Address, imp.Versione, "")
                    AggiungiModulo(m)
                Catch ex As Exception
                    ' A failure in the lookup or the add is only logged; the menu action does not
                    ' stop.
                    MainLog.WriteError(ex.Message)
                End Try
                ' Runs even after a failure, so buttons and delete entries are resynchronised with
                ' whatever the model now holds.
                AggiornaModuli()
            End If
        End Sub

        Private Sub miAggiungiModuloUserClick(sender As Object, e As EventArgs)
            ' aggiunge un modulo utente
            Dim frmAddress As New frmNewAddress(PlcTWS, MainLog)
            If frmAddress.ShowDialog() = DialogResult.OK Then
                Try
                    Dim tsmi = CType(sender, ToolStripMenuItem)
                    ' A user module is added with version 0, and the menu text, which is the
                    ' user-module name, serves as its type name.
                    Dim m = PlcTWS.AggiungiModulo(Config.TipoModulo.USER, frmAddress.Address, 0, tsmi.Text)
                    AggiungiModulo(m)
                Catch ex As Exception
                    MainLog.WriteError(ex.Message)
                End Try
                AggiornaModuli()
            End If
        End Sub

        Private Sub miAggiungiModuloGenericoClick(sender As Object, e As EventArgs)
            ' aggiunge un modulo normale
            Dim frmAddress As New frmNewAddress(PlcTWS, MainLog)
            If frmAddress.ShowDialog() = DialogResult.OK Then
                Try
                    Dim tsmi = CType(sender, ToolStripMenuItem)
                    ' Here tsmi.Text is the localized "Generico" label, since that is the only
                    ' entry wired to this handler.
                    Dim m = PlcTWS.AggiungiModulo(Config.TipoModulo.GENERICO, frmAddress.Address, 0, tsmi.Text)
                    AggiungiModulo(m)
                Catch ex As Exception
                    MainLog.WriteError(ex.Message)
                End Try
                AggiornaModuli()
            End If
        End Sub

        Private Sub pulsanteTWS_Click(sender As Object) Handles mPulsanteTWS.DoppioClick
            apriControllo(ElencoControlli.TWS)
        End Sub

        Private Sub miEliminaModulo_Click(sender As Object, e As EventArgs)
            Dim tsmi = CType(sender, ToolStripMenuItem)
            ' The clicked entry's position in its parent dropdown is used as the index into
            ' PlcTWS.Moduli. This works because entry i is always relabelled for module i.
            ' EliminaModulo then drops the last button, and AggiornaModuli rebinds the rest.
            ' Example: with modules [A,B,C], deleting entry 1 leaves two buttons showing A and C.
            PlcTWS.EliminaModulo(PlcTWS.Moduli(CType(tsmi.OwnerItem, ToolStripMenuItem).DropDownItems.IndexOf(tsmi)))
            EliminaModulo()
            AggiornaModuli()
        End Sub

        ''' <summary>
        ''' mModuloSelezionato is the module recorded when cmElimina opened. Its window is closed
        ''' before the buttons are rebuilt.
        ''' </summary>
        Private Sub mnuEliminaModulo1_Click(sender As Object, e As EventArgs)
            ' elimina modulo cliccato
            PlcTWS.EliminaModulo(mModuloSelezionato)
            chiudiControlloCorrente()
            EliminaModulo()
            AggiornaModuli()
        End Sub

        Private Sub miSpostaAvanti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSpostaAvanti.Click
            Dim m = CType(ActiveControl, ButtonModulo).Modulo
            ' Moves the module one place forward by removing it and reinserting it at its index
            ' plus one.
            swapModule(m.Index, m.Index + 1)
            AggiornaModuli()
        End Sub

        Private Sub miSpostaIndietro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miSpostaIndietro.Click
            Dim m = CType(ActiveControl, ButtonModulo).Modulo
            swapModule(m.Index, m.Index - 1)
            AggiornaModuli()
        End Sub


        Private Sub moduliDoppioClick(ByVal sender As Object)
            ' apri controllo da pulsante
            apriFinestraModulo(CType(sender, ButtonModulo).Modulo)
        End Sub


        ''' <summary>
        ''' The dragged button is read back under a format named after the sender's full type name.
        ''' That is the format under which DoDragDrop stores an object that is not already a data
        ''' object. Example: with [A,B,C], dropping A on C's button gives [B,C,A], and dropping C on
        ''' A's button gives [C,A,B]. The buttons themselves stay in place; AggiornaModuli rebinds
        ''' them.
        ''' </summary>
        Private Sub moduliDragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
            Dim button1 As ButtonModulo = CType(sender, ButtonModulo)
            Dim m1 = CType(e.Data.GetData(sender.GetType().ToString()), ButtonModulo).Modulo
            Dim oldIndex As Integer = m1.Index

            Dim newIndex As Integer = button1.Modulo.Index
            If newIndex <> oldIndex Then
                PlcTWS.Moduli.Remove(m1)
                PlcTWS.Moduli.Insert(newIndex, m1)
                AggiornaModuli()
            End If
        End Sub
        Private Sub ModuliStartDrag(ByVal puls As ButtonModulo)
            puls.DoDragDrop(puls, DragDropEffects.Move)
        End Sub

        Private Sub ModuliDragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
            ' Every module button accepts a drop as a move, whatever is dragged over it.
            e.Effect = DragDropEffects.Move
        End Sub

        ''' <summary>
        ''' Moves the module rather than exchanging two of them. endIndex is applied to the list
        ''' after the removal. Example: (1,2) on [A,B,C] gives [A,C,B].
        ''' </summary>
        Private Sub swapModule(ByVal startIndex As Integer, ByVal endIndex As Integer)
            Dim m = PlcTWS.Moduli(startIndex)
            PlcTWS.Moduli.Remove(m)
            PlcTWS.Moduli.Insert(endIndex, m)
        End Sub


        ''' <summary>
        ''' The RTU button is inserted at slot 1 so it precedes every module button. It gets only a
        ''' double-click handler: no context menu, no drag and no delete entry.
        ''' </summary>
        Public Sub AggiungiModuloRTU(ByVal m As Modulo)
            Dim p As New ButtonModulo(m)
            mPulsanti.Insert(1, p)
            pnlAlto.Controls.Add(p)
            ' Aggiungo gestori degli eventi del controllo
            AddHandler p.DoppioClick, AddressOf moduliDoppioClick
        End Sub

        ''' <summary>
        ''' Appends one button and one delete entry for the module. Because &amp; binds looser than
        ''' +, the label number is Index+1; for example, Index 0 gives "Modulo 1: …". The four
        ''' handlers attached here are exactly the ones EliminaModulo detaches.
        ''' </summary>
        Public Sub AggiungiModulo(ByVal m As Modulo)

            Dim p As New ButtonModulo(m)
            p.ContextMenuStrip = cmElimina
            mPulsanti.Add(p)
            pnlAlto.Controls.Add(p)
            miEliminaModulo.DropDownItems.Add(Landador.Testi.TestiComuni.Modulo & " " & m.Index + 1 & ": " & m.StrNomeIndirizzo, Nothing, AddressOf miEliminaModulo_Click)
            ' Aggiungo gestori degli eventi del controllo
            AddHandler p.DoppioClick, AddressOf moduliDoppioClick
            AddHandler p.StartDrag, AddressOf ModuliStartDrag
            AddHandler p.DragOver, New System.Windows.Forms.DragEventHandler(AddressOf ModuliDragOver)
            AddHandler p.DragDrop, New System.Windows.Forms.DragEventHandler(AddressOf moduliDragDrop)
        End Sub

        ''' <summary>
        ''' Always removes the last button, whichever module was deleted from the model. The caller
        ''' must then run AggiornaModuli so the remaining buttons show the right modules. mPulsanti
        ''' must not be empty.
        ''' </summary>
        Public Sub EliminaModulo()
            ' seleziona ultimo pulsante
            Dim p = mPulsanti(mPulsanti.Count - 1)
            ' Rimuove gestori degli eventi del controllo
            RemoveHandler p.DoppioClick, AddressOf moduliDoppioClick
            RemoveHandler p.StartDrag, AddressOf ModuliStartDrag
            ' RemoveHandler with a new delegate still detaches the original, because delegates are
            ' matched by target and method.
            RemoveHandler p.DragOver, New System.Windows.Forms.DragEventHandler(AddressOf ModuliDragOver)
            RemoveHandler p.DragDrop, New System.Windows.Forms.DragEventHandler(AddressOf moduliDragDrop)
            ' Disposing a WinForms control also removes it from pnlAlto.Controls.
            p.Dispose()

            mPulsanti.RemoveAt(mPulsanti.Count - 1)
            ' The last "Elimina modulo" entry goes with the last button; AggiornaModuli relabels the rest.
            miEliminaModulo.DropDownItems.RemoveAt(miEliminaModulo.DropDownItems.Count - 1)
        End Sub

        ''' <summary>
        ''' Mirror of AggiungiModuloRTU: it removes the button at slot 1 and its double-click
        ''' handler.
        ''' </summary>
        Public Sub EliminaModuloRTU()
            Dim p = mPulsanti(1)
            ' Rimuove gestori degli eventi del controllo
            RemoveHandler p.DoppioClick, AddressOf moduliDoppioClick
            p.Dispose()
            mPulsanti.RemoveAt(1)
        End Sub

        ''' <summary>
        ''' Rebinds buttons and delete entries to the current order of tws.Moduli. Module k (from 0)
        ''' goes to button slot k+1+numeroRTU and to delete entry k. Example: with RTU and two
        ''' modules, the modules land on slots 2 and 3 and entries 0 and 1. Button slots are only
        ''' updated when they exist, but the delete-entry lookup has no guard, so there must be one
        ''' entry per module.
        ''' </summary>
        Public Sub AggiornaModuli() Implements IAggiornaModuli.AggiornaModuli
            ' aggiorna contenuto moduli
            Dim numeroRTU As Integer = 0
            AggiornaTV()
            Dim index As Integer = 1

            Dim tws = PlcTWS
            If tws.TipoProgetto = TipiProgetto.ZNET Then
                ' For a ZNET project the TWS button shows the project itself rather than a module.
                mPulsanteTWS.Modulo = Nothing
                mPulsanteTWS.TWS = tws
            End If

            ' prima PLC
            If tws.IsRTU1 Then
                numeroRTU += 1
                Dim m = tws.ModuloRTU1
                If mPulsanti.Count > 1 Then
                    Dim p = mPulsanti(1)
                    p.Modulo = m
                    ' The RTU button gets a fixed caption instead of an address.
                    p.Text = "S6001"
                End If
                If m.Control IsNot Nothing Then
                    m.Control.Text = m.ToString
                End If
            End If
            For Each m As Modulo In tws.Moduli
                If mPulsanti.Count > index + numeroRTU Then
                    Dim p = mPulsanti(index + numeroRTU)
                    p.Modulo = m
                    ' Module buttons are captioned with the module address.
                    p.Text = m.Indirizzo.ToString
                End If
                CType(miEliminaModulo.DropDownItems(index - 1), ToolStripMenuItem).Text = Landador.Testi.TestiComuni.Modulo & " " & m.Index + 1 & ": " & m.StrNomeIndirizzo
                index += 1
                If m.Control IsNot Nothing Then
                    m.Control.Text = m.ToString
                End If
            Next
            ' Layout runs last, after every button has its module and caption.
            posizionaPulsanti()
        End Sub

        ''' <summary>
        ''' Builds the buttons for a freshly loaded project. A ZNET project shows the TWS button at
        ''' the left margin and adds the RTU button if present. A ZNETIO project hides that button.
        ''' Other project types leave it as it is. Every module then gets a button and delete entry
        ''' before the final rebind.
        ''' </summary>
        Private Sub inizializzaModuli()
            ' aggiungo i moduli
            Dim tws = PlcTWS
            Select Case tws.TipoProgetto
                Case TipiProgetto.ZNET
                    ' pulsante tws
                    With mPulsanteTWS
                        .TWS = PlcTWS
                        .Modulo = Nothing
                        .Left = MARGINE_PULSANTI
                        .Visible = True
                    End With
                    If tws.IsRTU1 Then
                        AggiungiModuloRTU(tws.ModuloRTU1)
                    End If

                Case TipiProgetto.ZNETIO
                    ' pulsante tws dummy
                    With mPulsanteTWS
                        .TWS = Nothing
                        .Modulo = Nothing
                        ' Left = margin minus width puts the hidden button's right edge exactly at
                        ' the margin.
                        .Left = MARGINE_PULSANTI - .Width
                        .Visible = False
                    End With

            End Select
            For Each m As Modulo In tws.Moduli
                AggiungiModulo(m)
            Next
            tws = Nothing
            AggiornaModuli()
        End Sub

        ''' <summary>
        ''' Pastes the copied configuration onto the focused module. If that module's window is the
        ''' current one, it is closed first and reopened after the copy, rather than left showing
        ''' the state from before it.
        ''' </summary>
        Private Sub miIncollaConfigurazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miIncollaConfigurazione.Click
            Dim m = CType(ActiveControl, ButtonModulo).Modulo
            Dim reopen = getModuloFromControlloCorrente() Is m
            ' copio configurazione
            If reopen Then
                chiudiControlloCorrente()
            End If
            m.CopiaConfigurazione(mModuloCopiato)
            If reopen Then
                apriFinestraModulo(m)
            End If
        End Sub

        Private Sub miCopiaConfigurazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCopiaConfigurazione.Click
            ' Copying is cleared unless the focus is on a module button.
            If (ActiveControl IsNot Nothing) AndAlso (TypeOf ActiveControl Is ButtonModulo) Then mModuloCopiato = CType(ActiveControl, ButtonModulo).Modulo Else mModuloCopiato = Nothing
        End Sub

        ''' <summary>
        ''' Records the right-clicked module and sets which actions are allowed. Export is allowed
        ''' only for GENERICO modules, and "make generic" only for USER modules. Paste is enabled
        ''' whenever something was copied. Paste-configuration needs a different module of the same
        ''' type; for USER modules it also needs the same NomeTipo and the same variable count.
        ''' Example: two USER modules with 8 variables each allow it, while 8 against 16 do not.
        ''' </summary>
        Private Sub cmElimina_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmElimina.Opening
            Dim m = CType(ActiveControl, ButtonModulo).Modulo
            mModuloSelezionato = m

            miEsportaComeModulo.Enabled = m.Tipo = Config.TipoModulo.GENERICO
            miTrasformaInGenerico.Enabled = m.Tipo = Config.TipoModulo.USER

            If (mModuloCopiato Is Nothing) Then
                miIncollaConfigurazione.Enabled = False
                miIncolla.Enabled = False
            Else
                miIncolla.Enabled = True
                If (mModuloCopiato Is m) Then
                    miIncollaConfigurazione.Enabled = False
                ElseIf m.Tipo = mModuloCopiato.Tipo Then
                    If m.Tipo = Config.TipoModulo.USER Then
                        ' controllo prima nom modulo esterno e se si e', controllo le variabili
                        If m.NomeTipo = mModuloCopiato.NomeTipo Then
                            miIncollaConfigurazione.Enabled = (m.Variables.Count = mModuloCopiato.Variables.Count)
                        Else
                            miIncollaConfigurazione.Enabled = False
                        End If
                    Else
                        miIncollaConfigurazione.Enabled = True
                    End If
                Else
                    miIncollaConfigurazione.Enabled = False
                End If
            End If
        End Sub

        ''' <summary>
        ''' Exports the module's settings as a one-module ImpostazioniUser file in CartellaModuli.
        ''' The dialog is prefilled with NomeTipo for user modules and left empty otherwise. The
        ''' chosen name becomes both the type name and the file name.
        ''' </summary>
        Private Sub miEsportaComeModulo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miEsportaComeModulo.Click
            Dim m = CType(ActiveControl, ButtonModulo).Modulo
            Dim userSet = New ImpostazioniUser
            userSet.Moduli.Add(m.ImpostazioniModulo)

            Dim frmNomeTipoModulo As frmNomeTipoModulo
            If m.Tipo = Config.TipoModulo.USER Then
                ' modulo utente
                frmNomeTipoModulo = New frmNomeTipoModulo(m.NomeTipo)
            Else
                ' modlo standard
                frmNomeTipoModulo = New frmNomeTipoModulo(String.Empty)
            End If

            If frmNomeTipoModulo.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                userSet.Moduli.Item(0).NomeTipo = frmNomeTipoModulo.Nome
                userSet.File = CartellaModuli & "\" & frmNomeTipoModulo.Nome & ".cnfXML"
                ' An existing file is overwritten only when the user answers Yes; the log entry is
                ' written only when a save happens.
                If System.IO.File.Exists(userSet.File) Then
                    If MessageBox.Show("Modulo utente <" & frmNomeTipoModulo.Nome & "> gi� presente. Sovrascriverlo?", Res.CommonRes.ZNET_Name, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                        userSet.Save()
                        MainLog.WriteInfo("Esportato il modulo: " & frmNomeTipoModulo.Nome)
                    End If
                Else
                    userSet.Save()
                    MainLog.WriteInfo("Esportato il modulo: " & frmNomeTipoModulo.Nome)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Changes the module's type in place and flags the project as modified. The window is then
        ''' closed and reopened, after the rebind, for the converted module.
        ''' </summary>
        Private Sub miTrasformaInGenerico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miTrasformaInGenerico.Click
            Dim m = CType(ActiveControl, ButtonModulo).Modulo
            m.Tipo = Config.TipoModulo.GENERICO
            PlcTWS.Modificato = True
            chiudiControlloCorrente()
            AggiornaModuli()
            apriFinestraModulo(m)
        End Sub

        Private Sub miIncolla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miIncolla.Click
            Dim m = CType(ActiveControl, ButtonModulo).Modulo

            incollaModulo(m)
        End Sub

        ''' <summary>
        ''' Creates a module of the same kind as mModuloCopiato at a newly chosen address. GENERICO
        ''' and USER copies reuse NomeTipo; other types look up settings by type and version. The
        ''' new module is appended, gets the copied configuration, and is moved just after
        ''' moduloAttivo when one is given. Example: with [A,B,C] and B active, the new D goes from
        ''' index 3 to index 2, giving [A,B,D,C]. mModuloCopiato must be set.
        ''' </summary>
        Private Sub incollaModulo(ByVal moduloAttivo As Modulo)
            Dim frmAddress As New frmNewAddress(PlcTWS, MainLog)

            If frmAddress.ShowDialog() = DialogResult.OK Then
                Try
                    Dim nuovoModulo As Modulo
                    If (mModuloCopiato.Tipo = Config.TipoModulo.GENERICO) Then    'se si tratta di un modulo utente esterno
                        nuovoModulo = PlcTWS.AggiungiModulo(Config.TipoModulo.GENERICO, frmAddress.Address, 0, mModuloCopiato.NomeTipo)
                    ElseIf (mModuloCopiato.Tipo = Config.TipoModulo.USER) Then     'se si tratta di moduli utente di progetto
                        nuovoModulo = PlcTWS.AggiungiModulo(Config.TipoModulo.USER, frmAddress.Address, 0, mModuloCopiato.NomeTipo)
                    Else
                        Dim imp = ImpostazioniModuli.GetImpostazioniModulo(mModuloCopiato.Tipo, mModuloCopiato.Versione)
                        nuovoModulo = PlcTWS.AggiungiModulo(imp.Tipo, frmAddress.Address, imp.Versione, "")
                    End If

                    AggiungiModulo(nuovoModulo)
                    nuovoModulo.CopiaConfigurazione(mModuloCopiato)
                    If moduloAttivo IsNot Nothing Then swapModule(nuovoModulo.Index, moduloAttivo.Index + 1)
                    apriFinestraModulo(nuovoModulo)

                Catch ex As Exception
                    ' Any failure is logged. The rebind below still runs, so a module that was
                    ' added before the failure still gets its button and entry relabelled.
                    MainLog.WriteError(ex.Message)
                End Try
                AggiornaModuli()
            End If
        End Sub


        Private Sub miStrumentiCopia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miStrumentiCopia.Click, miCopia.Click
            Dim m = getModuloFromControlloCorrente()
            ' Only a module with a Parent can be copied; otherwise the clipboard is cleared.
            If (m IsNot Nothing) AndAlso (m.Parent IsNot Nothing) Then mModuloCopiato = m Else mModuloCopiato = Nothing
        End Sub

        Private Sub miStrumentiIncolla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miStrumentiIncolla.Click
            ' incolla il modulo copiato nella posizione di quello attivo
            If mModuloCopiato IsNot Nothing Then
                ' If no module comes from the current window, incollaModulo receives Nothing and
                ' the pasted module stays at the end.
                Dim m = getModuloFromControlloCorrente()

                incollaModulo(m)
            End If
        End Sub

        ''' <summary>
        ''' One handler serves four toolbar buttons and dispatches on the sender's identity. For the
        ''' OPC button, OpcServerToStart chooses DA, UA or nothing.
        ''' </summary>
        Private Sub tbApplications_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbWebFacory.Click, tbOPCServerIO.Click, tbCodesys.Click, tbStraton.Click
            If sender Is tbWebFacory Then
                miProgettoWebFactory.PerformClick()
            ElseIf sender Is tbOPCServerIO Then
                Select Case OpcServerToStart
                    Case Config.OpcServerType.None
                        ' non avvio niente
                    Case Config.OpcServerType.DA
                        avviaApplicazione("OPC DA Server", PathOpcDaServer, "", "")
                    Case Config.OpcServerType.UA
                        avviaApplicazione("OPC UA Server", PathOpcUaServer, "", "")
                End Select
            ElseIf sender Is tbCodesys Then
                avviaApplicazione("Codesys", PathCodesys, "", "")
            ElseIf sender Is tbStraton Then
                avviaApplicazione("W6Main", PathStraton & "\W6Main.exe", "", "")
            End If
        End Sub

        Private Sub miProgettoWebFactory_Activate(sender As Object, e As EventArgs) Handles miProgettoWebFactory.Click
            If System.IO.File.Exists(PathWebFactory) Then
                Dim args As String = PlcTWS.CartellaProgetto
                ' The project folder ends with a separator (file names are appended to it directly
                ' elsewhere in this class). That last character is dropped and the path is quoted.
                ' Example: X\Proj\ becomes "X\Proj".
                args = """" & args.Substring(0, args.Length - 1) & """"
                avviaApplicazione("webfactory", PathWebFactory, args, "")
            End If
        End Sub

        Private Sub tbCodesysProject_Click(sender As Object, e As EventArgs) Handles tbCodesysProject.Click
            Dim args As String = System.IO.Path.GetFileName(PlcTWS.ParametriTws5.FileProgettoCodesys)
            ' Only the project file name is passed, with the project folder as working directory,
            ' so the name resolves relative to it.
            avviaApplicazione("Codesys", PathCodesys, args, PlcTWS.CartellaProgetto)
        End Sub

        ''' <summary>
        ''' Brings forward a running W6Main whose window title ends with " - " and the project name.
        ''' If none is found, it writes StratonProject.cmd into the project folder and runs it
        ''' hidden. The script changes into that folder and starts W6Main on the project's W5L file.
        ''' </summary>
        Private Sub tbStratonProjectProject_Click(sender As Object, e As EventArgs) Handles tbStratonProject.Click

            Dim tws = PlcTWS

            Dim processes As Process()

            Try
                processes = Process.GetProcessesByName("W6Main")
            Catch ex As Exception
                MainLog.WriteError(ex.Message)
                Exit Sub
            End Try

            If processes.Length > 0 Then
                ' esiste gi� almeno un processo Straton, cerchiamo quello che ha il progetto aperto
                Dim stratonProjectName = " - " & tws.NomeProgetto
                For Each p As Process In processes
                    If p.MainWindowTitle.EndsWith(stratonProjectName) Then
                        ' il processo che cerchiamo, diamogli il focus
                        Try
                            AppActivate(p.Id)
                        Catch ex As Exception
                            MainLog.WriteError(ex.Message)
                        End Try
                        ' Stops at the first matching process, even when activating it failed.
                        Exit Sub
                    End If
                Next
            End If

            ' non è aperto il progetto su straton: lo apro
            Dim exePath = PathStraton & "\W6Main.exe"
            ' creo il file cmd e lo lancio
            Dim text As String = "CD " & """" & tws.CartellaProgetto & """" & vbNewLine
            ' With start, the first quoted argument is the window title, so the executable and
            ' project file follow as separate quoted arguments.
            text = text & "start " & """" & "Straton" & """" & " " & """" & exePath & """" & " " & """" & tws.ParametriStraton.FileW5L & """"
            FileUtils.WriteToFile(text, tws.CartellaProgetto & "StratonProject.cmd", True)

            Dim p1 As ProcessStartInfo = New ProcessStartInfo(tws.CartellaProgetto & "StratonProject.cmd")
            p1.WindowStyle = ProcessWindowStyle.Hidden

            Dim proc As Process = Nothing
            Try
                proc = Process.Start(p1)
            Catch ex As Exception
                MainLog.WriteError(ex.Message)
                If proc IsNot Nothing Then
                    proc.Kill()
                    proc.Close()
                End If

            End Try
            tws = Nothing
        End Sub

        ''' <summary>
        ''' Looks up processes by name. If arguments is not empty, its quotes are stripped, and the
        ''' first process whose window title contains that text is activated and asked to close its
        ''' main window. Returns True on a match, even if closing threw. Returns False when the
        ''' lookup fails, arguments is empty, or no title matches.
        ''' </summary>
        Private Function terminaApplicazione(ByVal nome As String, arguments As String) As Boolean

            Dim processes As Process()

            Try
                processes = Process.GetProcessesByName(nome)
            Catch ex As Exception
                MainLog.WriteError(ex.Message)
                Return False
            End Try

            If processes.Length > 0 AndAlso Not String.IsNullOrEmpty(arguments) Then
                ' esiste gi� almeno un programma
                Dim appName = arguments.Replace("""", "")
                For Each p As Process In processes
                    If p.MainWindowTitle.Contains(appName) Then
                        ' il processo che cerchiamo, chiudiamolo
                        Try
                            AppActivate(p.Id)
                            p.CloseMainWindow()
                        Catch ex As Exception
                            MainLog.WriteError(ex.Message)
                        End Try
                        Return True
                    End If
                Next
            End If
            Return False
        End Function

    End Class
End Namespace

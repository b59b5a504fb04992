' Builds and drives the side navigation of the main MDI form. AggiornaTV fills the hardware,
' variables, telecontrol, automation, file and data-recorder trees from PlcTWS, and shows or hides
' the optional panes according to project flags. The double-click handlers turn the selected
' node's text, or its Tag for modules, into a call that opens a window. Each opener first calls
' chiudiFinCorrente, which returns True to abort. The opener then creates or activates the MDI
' child, stores it in FinCorrente and updates the button selection. RidimensionaChildren sizes
' every child to the rectangle computed by GetBounds.
Imports Landador
Imports Landador.Controlli
Imports Landador.Utility

Imports TD.Eyefinder
Imports TD.SandBar
Imports TD.SandDock
Imports Res
Imports ZNET.TestiNs

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IAggiornaModuli


    '--------------------------------------------------------------------------
    '  VARIABILI GLOBALI
    '--------------------------------------------------------------------------

#Region "Controlli dual-mode"

    ''' <summary>
    ''' Clears and rebuilds the trees from the current PlcTWS, so calling it again replaces the old
    ''' nodes instead of adding to them. Each optional pane is added or removed with
    ''' addNavigationPane/removeNavigationPane, depending on its project flag.
    ''' </summary>
    Public Sub AggiornaTV()
        abilitazioneMenu()
        With npHW
            .Text = TestiLoc.frmMain.ConfHW
            .SmallImage = IconeTV.Images(ListaIconeTV.SO2)
            .LargeImage = IconeTV32.Images(ListaIconeTV.SO2)
        End With
        tvHW.Nodes.Clear()
        With PlcTWS
            ' With 11 or more modules the tree uses the small image list and 18-pixel rows, so it
            ' stays compact. With 10 or fewer it uses IconeTV32 and 36-pixel rows.
            If .Moduli.Count > 10 Then
                tvHW.ImageList = IconeTV
                tvHW.ItemHeight = 18
            Else
                tvHW.ImageList = IconeTV32
                tvHW.ItemHeight = 36
            End If
            ' Cpu
            Select Case .TipoProgetto
                Case Config.TipiProgetto.FWSPLC
                    Dim p0 As New TreeNode(TestiLoc.frmMain.CPU, ListaIconeTV.CPU, ListaIconeTV.CPU)
                    tvHW.Nodes.Add(p0)
                ' The master node gets no Tag. tvHW_DoubleClick recognizes it only by the "
                ' Master: " text it carries.
                Case Config.TipiProgetto.IECModMast
                    If .ModuloMaster IsNot Nothing Then
                        Dim p0 As New TreeNode(Testi.TestiComuni.Modulo & " Master: " & .ModuloMaster.NomeTipo, ListaIconeTV.Modulo, ListaIconeTV.Modulo)
                        tvHW.Nodes.Add(p0)
                    End If
            End Select
            ' ModuloRTU1
            If .IsRTU Then
                Dim p0 As New TreeNode(Testi.TestiComuni.Modulo & ": " & .ModuloRTU1.StrNomeIndirizzo, ListaIconeTV.Modulo, ListaIconeTV.Modulo)
                ' The sentinel Tags -1 and -2 are read back by tvHW_DoubleClick to pick ModuloRTU1
                ' or ModuloRTU2 instead of an entry of Moduli.
                p0.Tag = -1
                tvHW.Nodes.Add(p0)
                If .Target = TWS.TargetType.Z_RTU_FULL AndAlso .ModuloRTU2 IsNot Nothing Then
                    p0 = New TreeNode(Testi.TestiComuni.Modulo & ": " & .ModuloRTU2.StrNomeIndirizzo, ListaIconeTV.Modulo, ListaIconeTV.Modulo)
                    p0.Tag = -2
                    tvHW.Nodes.Add(p0)
                End If
            End If
            ' Moduli
            Dim i As Integer = 0
            For Each tmpModulo As ZNET.Moduli.Modulo In .Moduli
                ' The label is one-based but the Tag holds the zero-based position in .Moduli. For
                ' example, the third module is labelled "… 3: …" and has Tag 2.
                Dim p0 As New TreeNode(Testi.TestiComuni.Modulo & " " & (i + 1) & ": " & tmpModulo.StrNomeIndirizzo, ListaIconeTV.Modulo, ListaIconeTV.Modulo)
                p0.Tag = i
                tvHW.Nodes.Add(p0)
                i += 1
            Next


            ' Variabili
            If .IsVariabili Then
                addNavigationPane(npVariabili, tvVariabili, Testi.TestiComuni.Variabili, ListaIconeTV.Variabili)
                tvVariabili.Nodes.Clear()
                tvVariabili.ItemHeight = 36
                ' Codesys projects get no common-settings node, so only four variable nodes are
                ' shown.
                If Not .IsCodesys Then
                    tvVariabili.Nodes.Add(New TreeNode(TestiLoc.frmMain.ImpostazioniComuni, ListaIconeTV.VarConf, ListaIconeTV.VarConf))
                End If
                tvVariabili.Nodes.Add(New TreeNode(TestiLoc.frmMain.VariabiliIO, ListaIconeTV.VarsINI, ListaIconeTV.VarsINI))
                tvVariabili.Nodes.Add(New TreeNode(TestiLoc.frmMain.VariabiliPLC, ListaIconeTV.VarsPlcINI, ListaIconeTV.VarsPlcINI))
                tvVariabili.Nodes.Add(New TreeNode(TestiLoc.frmMain.VariabiliTrend, ListaIconeTV.Variabili, ListaIconeTV.Variabili))
                tvVariabili.Nodes.Add(New TreeNode(TestiLoc.frmMain.VariabiliIEC, ListaIconeTV.Variabili, ListaIconeTV.Variabili))
            Else
                removeNavigationPane(npVariabili)
            End If
            ' Telecontrollo
            If .IsTelecontrollo Then
                addNavigationPane(npTelecontrollo, tvTelecontrollo, TestiLoc.frmMain.FunzioniTelecontrollo, ListaIconeTV.Telecontrollo)
                tvTelecontrollo.Nodes.Clear()
                tvTelecontrollo.ItemHeight = 36
                tvTelecontrollo.Nodes.Add(New TreeNode(TestiLoc.frmMain.ImpostazioniComuni, ListaIconeTV.Telecontrollo, ListaIconeTV.Telecontrollo))
                tvTelecontrollo.Nodes.Add(New TreeNode(TestiLoc.frmMain.VariabiliLog, ListaIconeTV.VarsLog, ListaIconeTV.VarsLog))
                tvTelecontrollo.Nodes.Add(New TreeNode(TestiLoc.frmMain.ComandiSMS, ListaIconeTV.ComandiSMS, ListaIconeTV.ComandiSMS))
                tvTelecontrollo.Nodes.Add(New TreeNode(TestiLoc.frmMain.StatiSMS, ListaIconeTV.StatiSMS, ListaIconeTV.StatiSMS))
                tvTelecontrollo.Nodes.Add(New TreeNode(TestiLoc.frmMain.Allarmi, ListaIconeTV.Allarmi, ListaIconeTV.Allarmi))
                tvTelecontrollo.Nodes.Add(New TreeNode(TestiLoc.frmMain.AllarmiStd, ListaIconeTV.AllarmiPreimpostati, ListaIconeTV.AllarmiPreimpostati))
            Else
                removeNavigationPane(npTelecontrollo)
            End If
            ' Funzioni Automazione
            If .IsAutomazioneImpianti Then
                addNavigationPane(npFunzioni, tvFunzioni, TestiLoc.frmMain.FunzioniAutomazione, ListaIconeTV.Automazione)
                tvFunzioni.Nodes.Clear()
                tvFunzioni.ItemHeight = 36
                tvFunzioni.Nodes.Add(New TreeNode(TestiLoc.frmMain.FunzioniAutomazione, ListaIconeTV.Funzioni, ListaIconeTV.Funzioni))
                tvFunzioni.Nodes.Add(New TreeNode(TestiLoc.frmMain.RotazionePompe, ListaIconeTV.Funzioni, ListaIconeTV.Funzioni))
            Else
                removeNavigationPane(npFunzioni)
            End If
            ' File
            If .TipoProgetto = Config.TipiProgetto.FWSPLC Then
                ' The File pane exists only for FWSPLC projects. Every other project type removes
                ' it.
                addNavigationPane(npFile, tvFile, "File", ListaIconeTV.INI)
                tvFile.Nodes.Clear()
                Dim p0 As New TreeNode(CommonRes.PLCName, ListaIconeTV.CMD, ListaIconeTV.CMD)
                tvFile.Nodes.Add(p0)
                ' These literal file names must match the Case lists in tvFile_DoubleClick,
                ' because that handler routes on the node text alone.
                Dim p1 As New TreeNode("TWS.INI", ListaIconeTV.INI, ListaIconeTV.INI)
                p0.Nodes.Add(p1)
                Dim p2 As New TreeNode("PLC.INI", ListaIconeTV.INI, ListaIconeTV.INI)
                p0.Nodes.Add(p2)
                Dim p3 As New TreeNode("VARS.INI", ListaIconeTV.INI, ListaIconeTV.INI)
                p0.Nodes.Add(p3)
                Dim p4 As New TreeNode("PASS.INI", ListaIconeTV.INI, ListaIconeTV.INI)
                p0.Nodes.Add(p4)
                ' PPP projects add two more configuration files under the PLC root, between
                ' PASS.INI and IEC870.INI.
                If .IsPPP Then
                    Dim p3b As New TreeNode("options", ListaIconeTV.INI, ListaIconeTV.INI)
                    p0.Nodes.Add(p3b)
                    Dim p4b As New TreeNode("chap-secrets", ListaIconeTV.INI, ListaIconeTV.INI)
                    p0.Nodes.Add(p4b)
                End If
                Dim p5 As New TreeNode("IEC870.INI", ListaIconeTV.INI, ListaIconeTV.INI)
                p0.Nodes.Add(p5)

                ' A second root groups the variable files. The OPC files appear only for an OPC
                ' server, and the Appli.* files only when the project is not Codesys.
                If .IsVariabili Then
                    p0 = New TreeNode(Testi.TestiComuni.Variabili, ListaIconeTV.CMD, ListaIconeTV.CMD)
                    tvFile.Nodes.Add(p0)
                    If .IsOPCServer Then
                        p1 = New TreeNode("OPC.INI", 3, 3)
                        p0.Nodes.Add(p1)

                        p1 = New TreeNode("OPC_IO.INI", 3, 3)
                        p0.Nodes.Add(p1)
                    End If
                    If Not .IsCodesys Then
                        p1 = New TreeNode("Appli.cnx", 5, 5)
                        p0.Nodes.Add(p1)

                        p1 = New TreeNode("Appli.dco", 5, 5)
                        p0.Nodes.Add(p1)

                        p1 = New TreeNode("Appli.dlo", 5, 5)
                        p0.Nodes.Add(p1)

                        p1 = New TreeNode("Appli.drv", 5, 5)
                        p0.Nodes.Add(p1)
                    End If
                End If
                ' This expands everything, and tvFile_BeforeCollapse cancels every collapse, so
                ' the file tree always stays fully open.
                tvFile.ExpandAll()
            Else
                removeNavigationPane(npFile)
            End If

            ' Data Recorder
            tvDR.Nodes.Clear()
            tvDR.ItemHeight = 36
            If .Opzioni.IsDataRecorder Then
                addNavigationPane(npDR, tvDR, TestiLoc.Common.DataRecorder, ListaIconeTV.VarsINI)
                tvDR.Nodes.Add(New TreeNode(TestiLoc.Common.Canali, ListaIconeTV.Toro, ListaIconeTV.Toro))
                tvDR.Nodes.Add(New TreeNode(TestiLoc.Common.CanaliCalcolati, ListaIconeTV.Calcio, ListaIconeTV.Calcio))
                tvDR.Nodes.Add(New TreeNode(TestiLoc.Common.UdM, ListaIconeTV.LupoBlu, ListaIconeTV.LupoBlu))
                tvDR.Nodes.Add(New TreeNode(TestiLoc.Common.AllarmiDR, 25, 25))
                tvDR.Nodes.Add(New TreeNode(TestiLoc.Common.Passa_a_DR, ListaIconeTV.Maiale, ListaIconeTV.Maiale))
            Else
                removeNavigationPane(npDR)
            End If

        End With
    End Sub

    Private Sub nb_SelectedPaneChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nb.SelectedPaneChanged
    End Sub

    ''' <summary>
    ''' The root nodes, the PLC name and the variables group, fall into Case Else and return without
    ''' resizing, so they are headers only.
    ''' </summary>
    Private Sub tvFile_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvFile.DoubleClick
        ' Legge l'elemento selezionato nel TreeView e apre la finestra relativa
        Dim tv As TreeView, st As String
        tv = CType(sender, TreeView)
        st = tv.SelectedNode.Text
        Select Case st
            Case "TWS.INI", "VARS.INI", "PLC.INI", "PASS.INI", "options", "chap-secrets", "IEC870.INI"
                ApriFinestraINI(tv.SelectedNode.Text)
            Case "OPC.INI", "OPC_IO.INI", _
                 "Appli.cnx", "Appli.dco", "Appli.dlo", "Appli.drv"
                ApriFinestraINI2(tv.SelectedNode.Text)
            Case Else
                Return
        End Select
        RidimensionaChildren()
    End Sub

    ''' <summary>
    ''' Routes by comparing the node text with the same localized strings AggiornaTV used to create
    ''' the nodes. Changing a label in one place without the other makes that node do nothing.
    ''' </summary>
    Private Sub tvTelecontrollo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvTelecontrollo.DoubleClick
        Dim tv As TreeView, st As String
        tv = CType(sender, TreeView)
        st = tv.SelectedNode.Text
        If st = TestiLoc.frmMain.ImpostazioniComuni Then
            apriFinestra(ElencoFinestre.Telecontrollo)
        ElseIf st = TestiLoc.frmMain.VariabiliLog Then
            apriFinestra(ElencoFinestre.VariabiliLog)
        ElseIf st = TestiLoc.frmMain.Allarmi Then
            apriFinestra(ElencoFinestre.Allarmi)
        ElseIf st = TestiLoc.frmMain.AllarmiStd Then
            apriFinestra(ElencoFinestre.AllarmiStd)
        ElseIf st = TestiLoc.frmMain.ComandiSMS Then
            apriFinestra(ElencoFinestre.ComandiSMS)
        ElseIf st = TestiLoc.frmMain.StatiSMS Then
            apriFinestra(ElencoFinestre.StatiSMS)
        Else
            Return
        End If
        RidimensionaChildren()
    End Sub

    Private Sub tvFunzioni_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvFunzioni.DoubleClick
        Dim tv As TreeView, st As String
        tv = CType(sender, TreeView)
        st = tv.SelectedNode.Text
        If st = TestiLoc.frmMain.FunzioniAutomazione Then
            apriFinestra(ElencoFinestre.FunzioniAutomazione)
        ElseIf st = TestiLoc.frmMain.RotazionePompe Then
            apriFinestra(ElencoFinestre.RotazionePompe)
        Else
            Return
        End If
        RidimensionaChildren()
    End Sub

    Private Sub tvHW_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles tvHW.DoubleClick
        Dim tv As TreeView, st As String
        tv = CType(sender, TreeView)
        st = tv.SelectedNode.Text
        ' The order of tests matters. The master label also begins with the module text and has no
        ' Tag. CInt of a Nothing Tag is 0, so if it reached the next branch it would open
        ' Moduli(0) instead of the master.
        If st = TestiLoc.frmMain.CPU Then
            apriFinestra(ElencoFinestre.TWS)
        ElseIf tv.SelectedNode.Text.StartsWith(Testi.TestiComuni.Modulo & " Master: ") Then
            apriFinestraModuloMaster(PlcTWS.ModuloMaster)
        ElseIf tv.SelectedNode.Text.Substring(0, 3) = "Mod" Then
            Dim ind As Integer = CInt(tv.SelectedNode.Tag)
            Select Case ind
                Case (-1)
                    apriFinestraModulo(PlcTWS.ModuloRTU1)
                Case (-2)
                    apriFinestraModulo(PlcTWS.ModuloRTU2)
                Case Else
                    apriFinestraModulo(PlcTWS.Moduli(ind))
            End Select
        Else
            Return
        End If
        RidimensionaChildren()
    End Sub

    ''' <summary>
    ''' The window names are not a one-to-one copy of the labels: VariabiliTrend opens
    ''' ElencoFinestre.Variabili, while VariabiliIO opens ElencoFinestre.Variables.
    ''' </summary>
    Private Sub tvVariabili_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvVariabili.DoubleClick
        Dim tv As TreeView, st As String
        tv = CType(sender, TreeView)
        st = tv.SelectedNode.Text
        If st = TestiLoc.frmMain.ImpostazioniComuni Then
            apriFinestra(ElencoFinestre.VarConf)
        ElseIf st = TestiLoc.frmMain.VariabiliTrend Then
            apriFinestra(ElencoFinestre.Variabili)
        ElseIf st = TestiLoc.frmMain.VariabiliPLC Then
            apriFinestra(ElencoFinestre.VariabiliPLC)
        ElseIf st = TestiLoc.frmMain.VariabiliIO Then
            apriFinestra(ElencoFinestre.Variables)
        ElseIf st = TestiLoc.frmMain.VariabiliIEC Then
            apriFinestra(ElencoFinestre.VariabiliIEC)
        Else
            Return
        End If
        RidimensionaChildren()
    End Sub

    Private Sub tvDR_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvDR.DoubleClick
        Dim tv As TreeView, st As String
        tv = CType(sender, TreeView)
        ' A double-click on empty tree space can leave no node selected, so this handler returns
        ' before reading the text.
        If tv.SelectedNode Is Nothing Then Return
        st = tv.SelectedNode.Text
        If st = TestiLoc.Common.UdM Then
            apriFinestra(ElencoFinestre.UdM)
        ElseIf st = TestiLoc.Common.Canali Then
            apriFinestra(ElencoFinestre.Canali)
        ElseIf st = TestiLoc.Common.CanaliCalcolati Then
            apriFinestra(ElencoFinestre.CanaliCalcolati)
        ElseIf st = TestiLoc.Common.AllarmiDR Then
            apriFinestra(ElencoFinestre.DRAllarmi)
        ElseIf st = TestiLoc.Common.Passa_a_DR Then
            ' This entry opens no window here. It calls avviaDR and still resizes the MDI children
            ' afterwards.
            avviaDR()
        Else
            Return
        End If
        RidimensionaChildren()
    End Sub

#End Region


    '--------------------------------------------------------------------------
    '  COSTRUTTORE DELLA FINESTRA E FUNZIONI LEGATE AD EVENTI
    '--------------------------------------------------------------------------


    Private Sub tvFile_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvFile.BeforeCollapse
        ' Cancelling every collapse keeps the file tree in the fully expanded state set by
        ' AggiornaTV.
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Every MDI child gets the same rectangle, so each open window fills the whole free MDI area.
    ''' </summary>
    Public Sub RidimensionaChildren()
        Dim rr As Rectangle = GetBounds()
        For Each ff As Form In Me.MdiChildren
            ff.Bounds = rr
        Next
    End Sub

    Public Function GetBounds() As Rectangle
        Dim r As Rectangle
        r.Y = 0
        r.X = 0
        ' marg is the border width on one side. For example, Width 1024 with ClientSize.Width 1008
        ' gives marg 8.
        Dim marg As Integer = (Me.Width - ClientSize.Width) \ 2
        ' A true Visible converts to -1 in arithmetic, so a visible panel subtracts its width and
        ' a hidden one adds 0. Example: 1008 + 200·(-1) + 4·(-1) - 8 = 796 with the left panel
        ' (200) and splitter (4) visible.
        r.Width = ClientSize.Width + (pnlSinistra.Width * pnlSinistra.Visible) + (SplitterV1.Width * SplitterV1.Visible) - marg
        Dim i As Integer = 0
        ' A detached toolbar floats outside the form, so only docked bars take height away from
        ' the child area.
        If tbMain.Situation <> ToolBarSituation.Detached Then
            i += tbMain.Height
        End If
        If mb.Situation <> ToolBarSituation.Detached Then
            i += mb.Height
        End If
        ' The same -1 rule removes the status bar, the visible top and bottom panels and their
        ' splitters, and one border margin from the client height.
        r.Height = ClientSize.Height - i _
                    - sb.Height + (pnlAlto.Height * pnlAlto.Visible) _
                    + (SplitterO0.Height * SplitterO0.Visible) + (pnlBasso.Height * pnlBasso.Visible) _
                    + (SplitterO1.Height * SplitterO1.Visible) - marg
        Return r
    End Function

    ''' <summary>
    ''' Docking, detaching or moving the menu bar or toolbar changes what GetBounds subtracts, so
    ''' the children are resized right away.
    ''' </summary>
    Private Sub barre_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mb.LocationChanged, tbMain.LocationChanged
        RidimensionaChildren()
    End Sub

    ''' <summary>
    ''' Reuses an open frmFileINI when one of its tabs has the requested title. Otherwise it closes
    ''' the current window, creates a new frmFileINI and selects the matching tab.
    ''' </summary>
    Public Sub ApriFinestraINI(ByVal titolo As String)

        Dim i As Integer, j As Integer, ff As frmFileINI

        Dim tc As TD.SandDock.TabControl

        ' controllo se e' gia' aperta una finestra "frmFileINI"
        For i = 0 To Me.MdiChildren.Length - 1
            If Me.MdiChildren(i).GetType Is GetType(frmFileINI) Then
                Me.MdiChildren(i).Activate()
                tc = CType(Me.MdiChildren(i), frmFileINI).tc
                ' If an existing window has no tab with this title, it has already been activated
                ' but the loop goes on, and a new window is created below.
                For j = 0 To tc.TabPages.Count - 1
                    If tc.TabPages(j).Text = titolo Then
                        tc.SelectedPage = tc.TabPages(j)
                        Exit Sub
                    End If
                Next
            End If
        Next

        ' chiudiFinCorrente returns True only when the user refuses to close. Nothing new is
        ' opened then.
        If chiudiFinCorrente() Then
            ' l'utente ha scelto di non chiudere la finestra attuale
            Exit Sub
        End If


        ff = New frmFileINI()
        ff.MdiParent = Me
        ff.Show()

        tc = ff.tc
        ' The loop does not stop at the first match, so a later tab with the same text would win.
        ' If no tab matches, the default tab stays selected.
        For j = 0 To tc.TabPages.Count - 1
            If tc.TabPages(j).Text = titolo Then
                tc.SelectedPage = tc.TabPages(j)
            End If
        Next
        FinCorrente = ff
        ' No button has index -1, so this clears the selection of every button; file windows have
        ' no button of their own.
        aggiornaSelezionePulsanti(-1)
        RidimensionaChildren()
    End Sub

    ''' <summary>
    ''' Same logic as ApriFinestraINI, applied to frmFileINI2 for the OPC and Appli.* files.
    ''' </summary>
    Public Sub ApriFinestraINI2(ByVal Titolo As String)

        Dim i As Integer, j As Integer, ff As frmFileINI2

        Dim tc As TD.SandDock.TabControl

        ' controllo se e' gia' aperta una finestra "frmFileINI2"
        For i = 0 To Me.MdiChildren.Length - 1
            If Me.MdiChildren(i).GetType Is GetType(frmFileINI2) Then
                Me.MdiChildren(i).Activate()
                tc = CType(Me.MdiChildren(i), frmFileINI2).tc
                For j = 0 To tc.TabPages.Count - 1
                    If tc.TabPages(j).Text = Titolo Then
                        tc.SelectedPage = tc.TabPages(j)
                        Exit Sub
                    End If
                Next
            End If
        Next

        If chiudiFinCorrente() Then
            ' l'utente ha scelto di non chiudere la finestra attuale
            Exit Sub
        End If


        ff = New frmFileINI2()
        ff.MdiParent = Me
        ff.Show()


        tc = ff.tc
        For j = 0 To tc.TabPages.Count - 1
            If tc.TabPages(j).Text = Titolo Then
                tc.SelectedPage = tc.TabPages(j)
            End If
        Next

        FinCorrente = ff
        aggiornaSelezionePulsanti(-1)
        RidimensionaChildren()
    End Sub

    Private Sub apriFinestraModulo(ByVal m As ZNET.Moduli.Modulo)

        Dim ff As Form
        ' The current window goes through the save prompt before RefForm is checked. This happens
        ' even when the module's existing form will only be reactivated.
        If chiudiFinCorrente() Then
            ' l'utente ha scelto di non chiudere la finestra attuale
            Exit Sub
        End If

        ff = Nothing
        ' RefForm caches one form per module, so a second open of the same module activates that
        ' form instead of building another.
        If m.RefForm Is Nothing Then
            Dim tipoMod As Integer = m.Tipo

            ' USER modules get frmUSERpre. Every other type uses the generic frmModulo with the
            ' main log.
            If tipoMod = Config.TipoModulo.USER Then
                ff = New frmUSERpre(PlcTWS, m)
            Else
                ff = New frmModulo(PlcTWS, m, MainLog)
            End If

            m.RefForm = ff

            ff.MdiParent = Me
            ' Bounds are set before Show, so the window first appears already at the size of the
            ' MDI area.
            ff.Bounds = GetBounds()
            ff.Show()
            FinCorrente = ff
            ' The button index is shifted past the RTU buttons. In a Z_RTU_FULL project, a module
            ' with Index 0 gives 0 + 1 + 1 + 1 = 3. ModuloRTU1 is always button 1.
            Dim index As Integer = m.Index + 1
            If PlcTWS.IsRTU Then
                index += 1
                If PlcTWS.Target = TWS.TargetType.Z_RTU_FULL Then index += 1
            End If
            If m.Equals(PlcTWS.ModuloRTU1) Then index = 1
            aggiornaSelezionePulsanti(index)
        Else
            m.RefForm.Activate()
        End If

    End Sub

    ''' <summary>
    ''' Master counterpart of apriFinestraModulo. The flow is the same, but the form is
    ''' frmModuloMaster and only the S401s type is accepted.
    ''' </summary>
    Private Sub apriFinestraModuloMaster(ByVal m As ZNET.Moduli.Modulo)

        Dim ff As Form
        If chiudiFinCorrente() Then
            ' l'utente ha scelto di non chiudere la finestra attuale
            Exit Sub
        End If

        ff = Nothing
        If m.RefForm Is Nothing Then
            Dim tipoMod As Integer = m.Tipo

            ' Only IEC modules (the S401 master) can be a master. Any other type throws here, after the current
            ' window has already been closed.
            If tipoMod = Config.TipoModulo.S401s Then
                ff = New frmModuloMaster(PlcTWS, m, MainLog)
            Else
                Throw New Exception("Errore apertura Modulo Master!!")
            End If

            m.RefForm = ff

            ff.MdiParent = Me
            ff.Bounds = GetBounds()
            ff.Show()
            FinCorrente = ff
            Dim index As Integer = m.Index + 1
            If PlcTWS.IsRTU Then
                index += 1
                If PlcTWS.Target = TWS.TargetType.Z_RTU_FULL Then index += 1
            End If
            If m.Equals(PlcTWS.ModuloRTU1) Then index = 1
            aggiornaSelezionePulsanti(index)
        Else
            m.RefForm.Activate()
        End If

    End Sub

    ''' <summary>
    ''' Marks the button at index as selected and every other button as not selected. Any index
    ''' outside 0..Count-1, such as -1, leaves all buttons unselected.
    ''' </summary>
    Private Sub aggiornaSelezionePulsanti(ByVal index As Integer)

        Dim i As Integer

        For i = 0 To mPulsanti.Count - 1
            mPulsanti(i).Selezionato = (i = index)
        Next

    End Sub

    ''' <summary>
    ''' Returns True to mean "abort, keep the current window". When there is no current window,
    ''' nothing was modified, or the user chose to go on, the window is closed and the function
    ''' falls through to the default False.
    ''' </summary>
    Private Function chiudiFinCorrente() As Boolean

        If FinCorrente IsNot Nothing Then

            Dim ff As IChiusura
            ' FinCorrente must implement IChiusura. A window without it makes this conversion
            ' throw before any prompt appears.
            ff = CType(FinCorrente, IChiusura)
            If ff.Modificato Then
                If ff.DatiOK Then

                    ' With valid modified data the choices are: Yes saves, No discards the
                    ' changes, Cancel aborts.
                    Select Case MessageBox.Show(TestiLoc.Common.SalvaValModificati, _
                                                CommonRes.ZNET_Name, _
                                                MessageBoxButtons.YesNoCancel, _
                                                MessageBoxIcon.Information)
                        Case DialogResult.Yes
                            ff.Salva()
                        Case DialogResult.No
                            ' Clearing Modificato marks the changes as discarded before the window
                            ' is closed below.
                            ff.Modificato = False
                        Case DialogResult.Cancel
                            Return True
                    End Select
                Else
                    ' With invalid data saving is not offered. Yes discards the changes and
                    ' closes, No aborts and keeps the window.
                    Select Case MessageBox.Show(TestiLoc.frmModuli.ChiusuraConDatiNonValidi, _
                                                CommonRes.ZNET_Name, _
                                                MessageBoxButtons.YesNo, _
                                                MessageBoxIcon.Information)
                        Case DialogResult.Yes
                            ff.Modificato = False
                        Case DialogResult.No
                            Return True
                    End Select
                End If
            End If

            ' FinCorrente is set to Nothing after Close, so the next opener sees no current window
            ' until it stores the new one.
            FinCorrente.Close()
            FinCorrente = Nothing
        End If ' FinCorrente IsNot Nothing
    End Function

End Class

' Partial form that edits a pump-rotation configuration held in mTWS and then writes the matching
' variables into the project. The enable check box and the pump count decide which group boxes,
' threshold settings and per-pump tab pages are active. The algorithm radio buttons push one
' choice to the pump control on each active tab. Buttons and double-clicks open a variable picker
' that fills a text box. InserisciVariabiliIORTU fills fixed RTU bit slots, and
' InserisciVariabiliTWS adds variables with consecutive addresses. Both ask before overwriting and
' read the answer back through the shared _risposta and _tutti fields.
Partial Class frmRotazionePompe
    Inherits System.Windows.Forms.Form
    Implements IChiusura

#Region " Dichiarazioni "

    ''' <summary>
    ''' Tab control for the pumps. Pump n sits on page n, in a child control named "ctlPompa"
    ''' followed by n, so the loops below start at page 1 and leave page 0 alone.
    ''' </summary>
    Friend WithEvents tc As TD.SandDock.TabControl
    Friend WithEvents gbLogicaFunzionamento As System.Windows.Forms.GroupBox
    Friend WithEvents rbAlgAvviamenti As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlgTempo As System.Windows.Forms.RadioButton
    Friend WithEvents gbNumPompe As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Pump count. It sets the upper bound of the per-tab loops and is passed to the routines that
    ''' show tabs and enable thresholds.
    ''' </summary>
    Friend WithEvents nudNumeroPompe As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Master switch: its state is copied to every settings group, to the generate button and to
    ''' each pump control.
    ''' </summary>
    Friend WithEvents chkAbilitazione As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The three rbAlg* buttons pick the rotation algorithm that rbAlg_CheckedChanged copies to the
    ''' pump controls.
    ''' </summary>
    Friend WithEvents rbAlgPriorita As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Each btnVar* button opens the variable picker and writes the picked name into the txtVar*
    ''' box of the same suffix; see btnVar_Click.
    ''' </summary>
    Friend WithEvents btnVarNOEE As System.Windows.Forms.Button
    Friend WithEvents txtVarNOEE As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnVarBATT As System.Windows.Forms.Button
    Friend WithEvents txtVarBATT As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnVarAUTSTAZ As System.Windows.Forms.Button
    Friend WithEvents txtVarAUTSTAZ As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnVarFAULT As System.Windows.Forms.Button
    Friend WithEvents txtVarFAULT As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnVarINTRUSIONE As System.Windows.Forms.Button
    Friend WithEvents txtVarINTRUSIONE As Landador.Controlli.RegExTextBox2
    Friend WithEvents gbFunzionamentoSoglie As System.Windows.Forms.GroupBox
    Friend WithEvents txtVarGallMin As Landador.Controlli.RegExTextBox2
    Friend WithEvents txtVarGallMax As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnVarGallMin As System.Windows.Forms.Button
    Friend WithEvents btnVarGallMax As System.Windows.Forms.Button
    Friend WithEvents txtVarSoglia As Landador.Controlli.RegExTextBox2
    Friend WithEvents btnVarSoglia As System.Windows.Forms.Button
    ''' <summary>
    ''' Starts the variable generation from the settings. It is enabled and disabled together with
    ''' the master switch.
    ''' </summary>
    Friend WithEvents btnGeneraVariabili As System.Windows.Forms.Button
    Friend WithEvents gbImpostazioniSoglie As System.Windows.Forms.GroupBox

#End Region

#Region " Properties "

#End Region

#Region " Eventi "

    ''' <summary>
    ''' Applies the master switch to the whole form. The pump controls are reached by page index and
    ''' control name, so a tab without its named control is skipped and causes no error.
    ''' </summary>
    Private Sub chkAbilitazione_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only switching off calls ImpostazioniIniziali, and it does so before the groups are
        ' disabled. Switching on keeps whatever values the controls already hold.
        If Not chkAbilitazione.Checked Then ImpostazioniIniziali()
        gbNumPompe.Enabled = chkAbilitazione.Checked
        gbLogicaFunzionamento.Enabled = chkAbilitazione.Checked
        gbGenerali.Enabled = chkAbilitazione.Checked
        gbFunzionamentoSoglie.Enabled = chkAbilitazione.Checked
        gbImpostazioniSoglie.Enabled = chkAbilitazione.Checked
        btnGeneraVariabili.Enabled = chkAbilitazione.Checked

        ' Only the first nudNumeroPompe.Value pump pages are visited. With a count of 2, pages 1
        ' and 2 are updated and later pages keep their old Abilitazione.
        For i As Integer = 1 To Convert.ToInt32(nudNumeroPompe.Value)
            If Not tc.TabPages(i).Controls("ctlPompa" & i) Is Nothing Then _
                CType(tc.TabPages(i).Controls("ctlPompa" & i), ctlPompa).Abilitazione = _
                chkAbilitazione.Checked
        Next

        ' Marks the form as modified even when nothing else changed, so toggling the box on and
        ' then off still counts as an edit.
        Me.SetModificato()
    End Sub


    ''' <summary>
    ''' A new pump count first shows or hides the pump tabs and then adjusts the threshold settings.
    ''' Both calls get the same integer converted from the spinner value.
    ''' </summary>
    Private Sub nudNumeroPompe_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        NascondiMostraSchede(Convert.ToInt32(nudNumeroPompe.Value))
        AbilitaSoglie(Convert.ToInt32(nudNumeroPompe.Value))
        Me.SetModificato()
    End Sub

    ''' <summary>
    ''' Radio buttons are tested in order, so if more than one were checked, Tempo would win over
    ''' Priorita and Priorita over Avviamenti. Avviamenti maps to AlternanzaSemplice.
    ''' </summary>
    Private Sub rbAlg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim alg As ctlPompa.EnumTipoAlgoritmo = ctlPompa.EnumTipoAlgoritmo.Nessuno
        If rbAlgAvviamenti.Checked Then alg = ctlPompa.EnumTipoAlgoritmo.AlternanzaSemplice
        If rbAlgPriorita.Checked Then alg = ctlPompa.EnumTipoAlgoritmo.Priorita
        If rbAlgTempo.Checked Then alg = ctlPompa.EnumTipoAlgoritmo.TempoFunzionamento

        ' With no radio button checked, alg stays Nessuno and no pump control is touched, but the
        ' form is still marked modified below.
        If Not alg = ctlPompa.EnumTipoAlgoritmo.Nessuno Then
            ' Same paging rule as in chkAbilitazione_CheckedChanged: pages 1 to the pump count,
            ' looked up by the name "ctlPompa" plus the index.
            For i As Integer = 1 To Convert.ToInt32(nudNumeroPompe.Value)
                If Not tc.TabPages(i).Controls("ctlPompa" & i) Is Nothing Then _
                    CType(tc.TabPages(i).Controls("ctlPompa" & i), ctlPompa).Algoritmo() = alg
            Next
        End If

        Me.SetModificato()
    End Sub

    ''' <summary>
    ''' One handler for every variable-picker button. The button is identified by its Name string,
    ''' so a renamed button matches no Case and its click does nothing.
    ''' </summary>
    Private Sub btnVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnVarNOEE.Click, btnVarAUTSTAZ.Click, btnVarBATT.Click, btnVarFAULT.Click, btnVarGallMax.Click, _
    btnVarGallMin.Click, btnVarINTRUSIONE.Click, btnVarSoglia.Click, btnVarRitardoOFF.Click, btnVarRitardoON.Click

        ' The branches differ only in the picker's three flags and in the target text box.
        ' Cancelling the picker leaves the box as it was.
        Select Case CType(sender, Control).Name
            Case "btnVarNOEE"
                ' Each branch builds a new picker on mTWS. With ends the expression's scope, and
                ' the picker is never shown again.
                With New Finestre.frmSceltaVar(mTWS, False, True, True)
                    If .ShowDialog = DialogResult.OK Then txtVarNOEE.Text = .VariabileSelezionata
                End With
            Case "btnVarAUTSTAZ"
                With New Finestre.frmSceltaVar(mTWS, False, True, True)
                    If .ShowDialog = DialogResult.OK Then txtVarAUTSTAZ.Text = .VariabileSelezionata
                End With
            Case "btnVarBATT"
                With New Finestre.frmSceltaVar(mTWS, False, True, True)
                    If .ShowDialog = DialogResult.OK Then txtVarBATT.Text = .VariabileSelezionata
                End With
            Case "btnVarFAULT"
                With New Finestre.frmSceltaVar(mTWS, False, True, True)
                    If .ShowDialog = DialogResult.OK Then txtVarFAULT.Text = .VariabileSelezionata
                End With
            Case "btnVarGallMax"
                With New Finestre.frmSceltaVar(mTWS, False, True, True)
                    If .ShowDialog = DialogResult.OK Then txtVarGallMax.Text = .VariabileSelezionata
                End With
            Case "btnVarGallMin"
                With New Finestre.frmSceltaVar(mTWS, False, True, True)
                    If .ShowDialog = DialogResult.OK Then txtVarGallMin.Text = .VariabileSelezionata
                End With
            Case "btnVarINTRUSIONE"
                With New Finestre.frmSceltaVar(mTWS, False, True, True)
                    If .ShowDialog = DialogResult.OK Then txtVarINTRUSIONE.Text = .VariabileSelezionata
                End With
            Case "btnVarSoglia"
                ' This and the two delay buttons below use the selector arguments of
                ' txtSogliaAna_DoubleClick. Every other button here uses those of
                ' txtSogliaDig_DoubleClick.
                With New Finestre.frmSceltaVar(mTWS, True, False, True)
                    ' Setting Text raises TextChanged. For the two delay boxes below,
                    ' ElementChanged handles that event and marks the form modified.
                    If .ShowDialog = DialogResult.OK Then txtVarSoglia.Text = .VariabileSelezionata
                End With
            Case "btnVarRitardoON"
                With New Finestre.frmSceltaVar(mTWS, True, False, True)
                    If .ShowDialog = DialogResult.OK Then txtVarRitardoON.Text = .VariabileSelezionata
                End With
            Case "btnVarRitardoOFF"
                With New Finestre.frmSceltaVar(mTWS, True, False, True)
                    If .ShowDialog = DialogResult.OK Then txtVarRitardoOFF.Text = .VariabileSelezionata
                End With
        End Select
    End Sub

    ''' <summary>
    ''' Any edit to the listed digital threshold boxes or to the two delay variable boxes only marks
    ''' the form as modified. No value is checked here.
    ''' </summary>
    Private Sub ElementChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtSogliaDigON6.TextChanged, txtSogliaDigON7.TextChanged, _
    txtSogliaDigON8.TextChanged, txtSogliaDigOFF0.TextChanged, txtSogliaDigOFF1.TextChanged, _
    txtSogliaDigOFF2.TextChanged, txtSogliaDigOFF3.TextChanged, txtSogliaDigOFF4.TextChanged, _
    txtSogliaDigOFF5.TextChanged, txtSogliaDigOFF6.TextChanged, txtSogliaDigOFF7.TextChanged, _
    txtVarRitardoON.TextChanged, txtVarRitardoOFF.TextChanged
        SetModificato()
    End Sub

    ''' <summary>
    ''' Analog threshold picker, which uses the same flags as btnVarSoglia. The sender must be a
    ''' RegExTextBox2 because the picked name is written back through that cast.
    ''' </summary>
    Private Sub txtSogliaAna_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Without a loaded mTWS nothing happens. The btnVar_Click branches build the picker
        ' without this test.
        If Not mTWS Is Nothing Then
            With New Finestre.frmSceltaVar(mTWS, True, False, True)
                If .ShowDialog = DialogResult.OK Then CType(sender, Landador.Controlli.RegExTextBox2).Text = .VariabileSelezionata
            End With
        End If
    End Sub

    ''' <summary>
    ''' Digital counterpart of txtSogliaAna_DoubleClick, wired to the eleven txtSogliaDig boxes and
    ''' using the flag set of the digital variable buttons.
    ''' </summary>
    Private Sub txtSogliaDig_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles txtSogliaDigOFF0.DoubleClick, txtSogliaDigOFF1.DoubleClick, txtSogliaDigOFF2.DoubleClick, _
        txtSogliaDigOFF3.DoubleClick, txtSogliaDigOFF4.DoubleClick, txtSogliaDigOFF5.DoubleClick, _
        txtSogliaDigOFF6.DoubleClick, txtSogliaDigOFF7.DoubleClick, txtSogliaDigON6.DoubleClick, _
        txtSogliaDigON7.DoubleClick, txtSogliaDigON8.DoubleClick

        If Not mTWS Is Nothing Then
            With New Finestre.frmSceltaVar(mTWS, False, True, True)
                If .ShowDialog = DialogResult.OK Then CType(sender, Landador.Controlli.RegExTextBox2).Text = .VariabileSelezionata
            End With
        End If
    End Sub

    ''' <summary>
    ''' A single click on a digital threshold box selects its text, so typing replaces the whole
    ''' name instead of inserting into it.
    ''' </summary>
    Private Sub txtSoglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles txtSogliaDigOFF0.Click, txtSogliaDigOFF1.Click, txtSogliaDigOFF2.Click, _
        txtSogliaDigOFF3.Click, txtSogliaDigOFF4.Click, txtSogliaDigOFF5.Click, _
        txtSogliaDigOFF6.Click, txtSogliaDigOFF7.Click, txtSogliaDigON6.Click, _
        txtSogliaDigON7.Click, txtSogliaDigON8.Click

        CType(sender, Landador.Controlli.RegExTextBox2).SelectAll()
    End Sub

#End Region

#Region " Metodi "

    ''' <summary>
    ''' Writes the rotation signals into fixed RTU slots. RTU1 Variables(0) takes the analog
    ''' threshold. RTU1 Bits 0–10 take NOEE, BATT, AM/TERM/RUN of pumps 1–2, ST_CMDSTAZ, then CMDOUT
    ''' of pumps 1–2, and bit 11 takes pump 3 CMDOUT. RTU2 Bits 0–5 take pumps 3–4, bits 6–7 take
    ''' AUTSTAZ and INTRUSIONE, and bit 8 takes pump 4 CMDOUT. Each slot follows the same steps:
    ''' test whether it is occupied, ask if it is, then write.
    ''' </summary>
    Private Sub InserisciVariabiliIORTU()
        Dim inserita As Boolean = False
        Dim indice As Integer = 0

        '------------------------- VAR IN CONFIGURAZIONE GENERALE --------------------------------------
        indice = 0
        ' TrovaVariabile receives indice by value, so indice still selects the same slot in the
        ' write below. A slot with a non-empty name counts as occupied and triggers the overwrite
        ' prompt.
        If TrovaVariabile(mTWS.ModuloRTU1.Variables, indice) Then
            RichiestaSovrascrittura(indice, mTWS.ModuloRTU1.Variables, mTWS.RotazionePompe.VariabileSogliaAnalogica)
            ' _risposta is only meaningful after the prompt call above. If the dialog was skipped
            ' or closed without OK, it still holds the previous answer.
            inserita = _risposta
        Else
            inserita = True
        End If
        If inserita Then
            ' The analog slot only gets its name. The bit slots below are also switched to
            ' Enabled.
            With mTWS.ModuloRTU1.Variables(indice)
                .Nome = mTWS.RotazionePompe.VariabileSogliaAnalogica
            End With
        End If
        '-----------------------------------------------------------------------------------------------

        '------------------------- VAR IN CONFIGURAZIONE GENERALE --------------------------------------
        indice = 0
        ' NOEE and BATT take RTU1 bits 0 and 1. An empty slot is written without asking.
        If TrovaVariabileBit(mTWS.ModuloRTU1.Bits, indice) Then
            RichiestaSovrascrittura(indice, mTWS.ModuloRTU1.Bits, mTWS.RotazionePompe.VariabileNOEE)
            inserita = _risposta
        Else
            inserita = True
        End If
        If inserita Then
            With mTWS.ModuloRTU1.Bits(indice)
                .Enabled = True
                .Nome = mTWS.RotazionePompe.VariabileNOEE
            End With
        End If
        '-----------------------------------------------------------------------------------------------


        '------------------------- VAR IN CONFIGURAZIONE GENERALE --------------------------------------
        indice = 1
        If TrovaVariabileBit(mTWS.ModuloRTU1.Bits, indice) Then
            RichiestaSovrascrittura(indice, mTWS.ModuloRTU1.Bits, mTWS.RotazionePompe.VariabileBATT)
            inserita = _risposta
        Else
            inserita = True
        End If
        If inserita Then
            With mTWS.ModuloRTU1.Bits(indice)
                .Enabled = True
                .Nome = mTWS.RotazionePompe.VariabileBATT
            End With
        End If
        '-----------------------------------------------------------------------------------------------

        '------------------------- VAR POMPA 1 CONFIGURAZIONE GENERALE ---------------------------------
        indice = 2
        ' Pump 1 signals go to RTU1 bits 2–4 and pump 2 signals to bits 5–7, in the order AM,
        ' TERM, RUN. Pump n's AM bit is 2 + 3·(n−1); for pump 2 that is 5.
        If TrovaVariabileBit(mTWS.ModuloRTU1.Bits, indice) Then
            RichiestaSovrascrittura(indice, mTWS.ModuloRTU1.Bits, mTWS.RotazionePompe.GetPompa(0).VariabileAM)
            inserita = _risposta
        Else
            inserita = True
        End If
        If inserita Then
            With mTWS.ModuloRTU1.Bits(indice)
                .Enabled = True
                .Nome = mTWS.RotazionePompe.GetPompa(0).VariabileAM
            End With
        End If
        '------------------------------------------------------------------------------------------------

        '------------------------- VAR POMPA 1 CONFIGURAZIONE GENERALE ---------------------------------
        indice = 3
        If TrovaVariabileBit(mTWS.ModuloRTU1.Bits, indice) Then
            RichiestaSovrascrittura(indice, mTWS.ModuloRTU1.Bits, mTWS.RotazionePompe.GetPompa(0).VariabileTERM)
            inserita = _risposta
        Else
            inserita = True
        End If
        If inserita Then
            With mTWS.ModuloRTU1.Bits(indice)
                .Enabled = True
                .Nome = mTWS.RotazionePompe.GetPompa(0).VariabileTERM
            End With
        End If
        '------------------------------------------------------------------------------------------------

        '------------------------- VAR POMPA 1 CONFIGURAZIONE GENERALE ---------------------------------
        indice = 4
        If TrovaVariabileBit(mTWS.ModuloRTU1.Bits, indice) Then
            RichiestaSovrascrittura(indice, mTWS.ModuloRTU1.Bits, mTWS.RotazionePompe.GetPompa(0).VariabileRUN)
            inserita = _risposta
        Else
            inserita = True
        End If
        If inserita Then
            With mTWS.ModuloRTU1.Bits(indice)
                .Enabled = True
                .Nome = mTWS.RotazionePompe.GetPompa(0).VariabileRUN
            End With
        End If
        '------------------------------------------------------------------------------------------------

        '------------------------- VAR POMPA 2 CONFIGURAZIONE GENERALE ---------------------------------
        indice = 5
        If TrovaVariabileBit(mTWS.ModuloRTU1.Bits, indice) Then
            RichiestaSovrascrittura(indice, mTWS.ModuloRTU1.Bits, mTWS.RotazionePompe.GetPompa(1).VariabileAM)
            inserita = _risposta
        Else
            inserita = True
        End If
        If inserita Then
            With mTWS.ModuloRTU1.Bits(indice)
                .Enabled = True
                .Nome = mTWS.RotazionePompe.GetPompa(1).VariabileAM
            End With
        End If
        '------------------------------------------------------------------------------------------------

        '------------------------- VAR POMPA 2 CONFIGURAZIONE GENERALE ---------------------------------
        indice = 6
        If TrovaVariabileBit(mTWS.ModuloRTU1.Bits, indice) Then
            RichiestaSovrascrittura(indice, mTWS.ModuloRTU1.Bits, mTWS.RotazionePompe.GetPompa(1).VariabileTERM)
            inserita = _risposta
        Else
            inserita = True
        End If
        If inserita Then
            With mTWS.ModuloRTU1.Bits(indice)
                .Enabled = True
                .Nome = mTWS.RotazionePompe.GetPompa(1).VariabileTERM
            End With
        End If
        '------------------------------------------------------------------------------------------------

        '------------------------- VAR POMPA 2 CONFIGURAZIONE GENERALE ---------------------------------
        indice = 7
        If TrovaVariabileBit(mTWS.ModuloRTU1.Bits, indice) Then
            RichiestaSovrascrittura(indice, mTWS.ModuloRTU1.Bits, mTWS.RotazionePompe.GetPompa(1).VariabileRUN)
            inserita = _risposta
        Else
            inserita = True
        End If
        If inserita Then
            With mTWS.ModuloRTU1.Bits(indice)
                .Enabled = True
                .Nome = mTWS.RotazionePompe.GetPompa(1).VariabileRUN
            End With
        End If
        '------------------------------------------------------------------------------------------------

        If mTWS.RotazionePompe.NumeroPompe > 2 Then

            '------------------------- VAR POMPA 3 CONFIGURAZIONE GENERALE ---------------------------------
            indice = 0
            ' Pumps 3 and 4 continue on RTU2 instead of RTU1. Pump 3 uses bits 0–2 and, under the
            ' next test, pump 4 uses bits 3–5. With NumeroPompe = 2, these slots keep whatever
            ' names they already had.
            If TrovaVariabileBit(mTWS.ModuloRTU2.Bits, indice) Then
                RichiestaSovrascrittura(indice, mTWS.ModuloRTU2.Bits, mTWS.RotazionePompe.GetPompa(2).VariabileAM)
                inserita = _risposta
            Else
                inserita = True
            End If
            If inserita Then
                With mTWS.ModuloRTU2.Bits(indice)
                    .Enabled = True
                    .Nome = mTWS.RotazionePompe.GetPompa(2).VariabileAM
                End With
            End If
            '------------------------------------------------------------------------------------------------

            '------------------------- VAR POMPA 3 CONFIGURAZIONE GENERALE ---------------------------------
            indice = 1
            If TrovaVariabileBit(mTWS.ModuloRTU2.Bits, indice) Then
                RichiestaSovrascrittura(indice, mTWS.ModuloRTU2.Bits, _
                    mTWS.RotazionePompe.GetPompa(2).VariabileTERM)
                inserita = _risposta
            Else
                inserita = True
            End If
            If inserita Then
                With mTWS.ModuloRTU2.Bits(indice)
                    .Enabled = True
                    .Nome = mTWS.RotazionePompe.GetPompa(2).VariabileTERM
                End With
            End If
            '------------------------------------------------------------------------------------------------

            '------------------------- VAR POMPA 3 CONFIGURAZIONE GENERALE ---------------------------------
            indice = 2
            If TrovaVariabileBit(mTWS.ModuloRTU2.Bits, indice) Then
                RichiestaSovrascrittura(indice, mTWS.ModuloRTU2.Bits, mTWS.RotazionePompe.GetPompa(2).VariabileRUN)
                inserita = _risposta
            Else
                inserita = True
            End If
            If inserita Then
                With mTWS.ModuloRTU2.Bits(indice)
                    .Enabled = True
                    .Nome = mTWS.RotazionePompe.GetPompa(2).VariabileRUN
                End With
            End If
            '------------------------------------------------------------------------------------------------
        End If

        ' Reached only with four or more pumps. With exactly 3, pump 3 is written but RTU2 bits
        ' 3–5 and 8 are left as they are.
        If mTWS.RotazionePompe.NumeroPompe > 3 Then

            '------------------------- VAR POMPA 4 CONFIGURAZIONE GENERALE ---------------------------------
            indice = 3
            If TrovaVariabileBit(mTWS.ModuloRTU2.Bits, indice) Then
                RichiestaSovrascrittura(indice, mTWS.ModuloRTU2.Bits, mTWS.RotazionePompe.GetPompa(3).VariabileAM)
                inserita = _risposta
            Else
                inserita = True
            End If
            If inserita Then
                With mTWS.ModuloRTU2.Bits(indice)
                    .Enabled = True
                    .Nome = mTWS.RotazionePompe.GetPompa(3).VariabileAM
                End With
            End If
            '------------------------------------------------------------------------------------------------

            '------------------------- VAR POMPA 4 CONFIGURAZIONE GENERALE ---------------------------------
            indice = 4
            If TrovaVariabileBit(mTWS.ModuloRTU2.Bits, indice) Then
                RichiestaSovrascrittura(indice, mTWS.ModuloRTU2.Bits, _
                    mTWS.RotazionePompe.GetPompa(3).VariabileTERM)
                inserita = _risposta
            Else
                inserita = True
            End If
            If inserita Then
                With mTWS.ModuloRTU2.Bits(indice)
                    .Enabled = True
                    .Nome = mTWS.RotazionePompe.GetPompa(3).VariabileTERM
                End With
            End If
            '------------------------------------------------------------------------------------------------

            '------------------------- VAR POMPA 4 CONFIGURAZIONE GENERALE ---------------------------------
            indice = 5
            If TrovaVariabileBit(mTWS.ModuloRTU2.Bits, indice) Then
                RichiestaSovrascrittura(indice, mTWS.ModuloRTU2.Bits, mTWS.RotazionePompe.GetPompa(3).VariabileRUN)
                inserita = _risposta
            Else
                inserita = True
            End If
            If inserita Then
                With mTWS.ModuloRTU2.Bits(indice)
                    .Enabled = True
                    .Nome = mTWS.RotazionePompe.GetPompa(3).VariabileRUN
                End With
            End If
            '------------------------------------------------------------------------------------------------
        End If

        '------------------------- VAR IN CONFIGURAZIONE GENERALE -------------------------------------
        indice = 6
        ' AUTSTAZ and INTRUSIONE always take RTU2 bits 6 and 7, whatever the pump count.
        If TrovaVariabileBit(mTWS.ModuloRTU2.Bits, indice) Then
            RichiestaSovrascrittura(indice, mTWS.ModuloRTU2.Bits, mTWS.RotazionePompe.VariabileAUTSTAZ)
            inserita = _risposta
        Else
            inserita = True
        End If
        If inserita Then
            With mTWS.ModuloRTU2.Bits(indice)
                .Enabled = True
                .Nome = mTWS.RotazionePompe.VariabileAUTSTAZ
            End With
        End If
        '----------------------------------------------------------------------------------------------

        '------------------------- VAR IN CONFIGURAZIONE GENERALE -------------------------------------
        indice = 7
        If TrovaVariabileBit(mTWS.ModuloRTU2.Bits, indice) Then
            RichiestaSovrascrittura(indice, mTWS.ModuloRTU2.Bits, mTWS.RotazionePompe.VariabileINTRUSIONE)
            inserita = _risposta
        Else
            inserita = True
        End If
        If inserita Then
            With mTWS.ModuloRTU2.Bits(indice)
                .Enabled = True
                .Nome = mTWS.RotazionePompe.VariabileINTRUSIONE
            End With
        End If
        '---------------------------------------------------------------------------------------------

        '------------------------- VAR IN CONFIGURAZIONE GENERALE -------------------------------------
        indice = 8
        ' Bit 8 of RTU1 gets a fixed name instead of one read from the configuration. The same
        ' name is shown in the overwrite prompt.
        If TrovaVariabileBit(mTWS.ModuloRTU1.Bits, indice) Then
            RichiestaSovrascrittura(indice, mTWS.ModuloRTU1.Bits, "ST_CMDSTAZ")
            inserita = _risposta
        Else
            inserita = True
        End If
        If inserita Then
            With mTWS.ModuloRTU1.Bits(indice)
                .Enabled = True
                .Nome = "ST_CMDSTAZ"
            End With
        End If
        '----------------------------------------------------------------------------------------------

        '------------------------- VAR IN CONFIGURAZIONE POMPA1 SOLUZIONI SPECIALI --------------------
        indice = 9
        ' CMDOUT outputs: pumps 1 and 2 use RTU1 bits 9 and 10, pump 3 uses RTU1 bit 11, and pump
        ' 4 goes back to RTU2 bit 8.
        If TrovaVariabileBit(mTWS.ModuloRTU1.Bits, indice) Then
            RichiestaSovrascrittura(indice, mTWS.ModuloRTU1.Bits, mTWS.RotazionePompe.GetPompa(0).VariabileCMDOUT)
            inserita = _risposta
        Else
            inserita = True
        End If
        If inserita Then
            With mTWS.ModuloRTU1.Bits(indice)
                .Enabled = True
                .Nome = mTWS.RotazionePompe.GetPompa(0).VariabileCMDOUT
            End With
        End If
        '-------------------------------------------------------------------------------------------------

        '------------------------- VAR IN CONFIGURAZIONE POMPA2 SOLUZIONI SPECIALI --------------------
        indice = 10
        If TrovaVariabileBit(mTWS.ModuloRTU1.Bits, Indice) Then
            RichiestaSovrascrittura(Indice, mTWS.ModuloRTU1.Bits, mTWS.RotazionePompe.GetPompa(1).VariabileCMDOUT)
            inserita = _risposta
        Else
            Inserita = True
        End If
        If Inserita Then
            With mTWS.ModuloRTU1.Bits(indice)
                .Enabled = True
                .Nome = mTWS.RotazionePompe.GetPompa(1).VariabileCMDOUT
            End With
        End If
        '-------------------------------------------------------------------------------------------------

        If mTWS.RotazionePompe.NumeroPompe > 2 Then
            '------------------------- VAR IN CONFIGURAZIONE POMPA3 SOLUZIONI SPECIALI --------------------
            indice = 11
            If TrovaVariabileBit(mTWS.ModuloRTU1.Bits, Indice) Then
                RichiestaSovrascrittura(Indice, mTWS.ModuloRTU1.Bits, mTWS.RotazionePompe.GetPompa(2).VariabileCMDOUT)
                inserita = _risposta
            Else
                Inserita = True
            End If
            If Inserita Then
                With mTWS.ModuloRTU1.Bits(indice)
                    .Enabled = True
                    .Nome = mTWS.RotazionePompe.GetPompa(2).VariabileCMDOUT
                End With
            End If
            '-------------------------------------------------------------------------------------------------
        End If
        ' Same pump-count rule as for the pump 4 signals above: the CMDOUT bit is only written
        ' with four or more pumps.
        If mTWS.RotazionePompe.NumeroPompe > 3 Then
            '------------------------- VAR IN CONFIGURAZIONE POMPA4 SOLUZIONI SPECIALI --------------------
            indice = 8
            If TrovaVariabileBit(mTWS.ModuloRTU2.Bits, Indice) Then
                RichiestaSovrascrittura(Indice, mTWS.ModuloRTU2.Bits, mTWS.RotazionePompe.GetPompa(3).VariabileCMDOUT)
                inserita = _risposta
            Else
                Inserita = True
            End If
            If Inserita Then
                With mTWS.ModuloRTU2.Bits(indice)
                    .Enabled = True
                    .Nome = mTWS.RotazionePompe.GetPompa(3).VariabileCMDOUT
                End With
            End If
            '-------------------------------------------------------------------------------------------------
        End If

    End Sub

    ''' <summary>
    ''' Adds the rotation variables to the variable table, numbering their addresses with one
    ''' counter that starts at 1. Each pump uses exactly 15 consecutive addresses, declined
    ''' overwrites included, so pump i (0-based) starts at 1 + 15·i. With two pumps, pump 1 takes
    ''' 1–15, pump 2 takes 16–30, FAULT 31, the two delays 32 and 33, and the thresholds follow from
    ''' 34.
    ''' </summary>
    Private Sub InserisciVariabiliTWS()
        With mTWS
            Dim iDB As Integer = 1
            For i As Integer = 0 To .RotazionePompe.NumeroPompe - 1
                ' The first ten per-pump names come from the pump configuration. All of them are
                ' written with flash = False.
                InserisciVariabile(.RotazionePompe.GetPompa(i).VariabileAUX1, Variabili.TipiDatoVar.BOOL, iDB, False)
                InserisciVariabile(.RotazionePompe.GetPompa(i).VariabileAUX2, Variabili.TipiDatoVar.BOOL, iDB, False)
                InserisciVariabile(.RotazionePompe.GetPompa(i).VariabileSCADA, Variabili.TipiDatoVar.BOOL, iDB, False)
                InserisciVariabile(.RotazionePompe.GetPompa(i).VariabileCMDON, Variabili.TipiDatoVar.BOOL, iDB, False)
                InserisciVariabile(.RotazionePompe.GetPompa(i).VariabileTDISC, Variabili.TipiDatoVar.INT, iDB, False)
                InserisciVariabile(.RotazionePompe.GetPompa(i).VariabileRST, Variabili.TipiDatoVar.BOOL, iDB, False)
                InserisciVariabile(.RotazionePompe.GetPompa(i).VariabileTMAXWORK, Variabili.TipiDatoVar.INT, iDB, False)
                InserisciVariabile(.RotazionePompe.GetPompa(i).VariabileTMAXPAUSE, Variabili.TipiDatoVar.INT, iDB, False)
                InserisciVariabile(.RotazionePompe.GetPompa(i).VariabileSTATUS, Variabili.TipiDatoVar.INT, iDB, False)
                InserisciVariabile(.RotazionePompe.GetPompa(i).VariabileDISC, Variabili.TipiDatoVar.BOOL, iDB, False)
                '-----------------------NUOVE VARIABILI
                InserisciVariabile("P" & i + 1 & "_HOUR", Variabili.TipiDatoVar.INT, iDB, True)
                ' "P" & i + 1 & "_MIN" builds "P1_MIN" for i = 0, because + is evaluated before &.
                ' HOUR, MIN, SEC and NUMAVV are passed flash = True, which turns on Retain, Flash
                ' and IsInputIsaGraf. RSTCON is passed False.
                InserisciVariabile("P" & i + 1 & "_MIN", Variabili.TipiDatoVar.INT, iDB, True)
                InserisciVariabile("P" & i + 1 & "_SEC", Variabili.TipiDatoVar.INT, iDB, True)
                InserisciVariabile("P" & i + 1 & "_NUMAVV", Variabili.TipiDatoVar.INT, iDB, True)
                InserisciVariabile("P" & i + 1 & "_RSTCON", Variabili.TipiDatoVar.BOOL, iDB, False)

            Next
            ' FAULT and the two delay names follow straight after the last pump block, on three
            ' consecutive addresses.
            InserisciVariabile(.RotazionePompe.VariabileFAULT, Variabili.TipiDatoVar.BOOL, iDB, False)
            ' The RitardoAccensione and RitardoSpegnimento values are used as variable names here
            ' and are created as INT.
            InserisciVariabile(.RotazionePompe.RitardoAccensione, Variabili.TipiDatoVar.INT, iDB, False)
            InserisciVariabile(.RotazionePompe.RitardoSpegnimento, Variabili.TipiDatoVar.INT, iDB, False)


            '--------------------Nuove variabili------------------------------
            For j As Integer = 0 To .RotazionePompe.NumeroPompe - 1
                ' For pump j (0-based) the ON threshold is read at index j + 1 and the OFF
                ' threshold at index j, so N pumps use ON entries 1..N and OFF entries 0..N−1. An
                ' empty name is skipped and takes no address, which shifts the later thresholds
                ' down by one.
                If .RotazionePompe.SoglieAnalogicheON(j + 1).Length > 0 Then InserisciVariabile(.RotazionePompe.SoglieAnalogicheON(j + 1), Variabili.TipiDatoVar.INT, iDB, False)
                If .RotazionePompe.SoglieAnalogicheOFF(j).Length > 0 Then InserisciVariabile(.RotazionePompe.SoglieAnalogicheOFF(j), Variabili.TipiDatoVar.INT, iDB, False)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Creates or reuses a variable by name and sets all its fields; an existing one is left as it
    ''' is when the user answers No. indirizzo is ByRef and advances by one on every call, whether
    ''' the variable was new or already existed.
    ''' </summary>
    Private Sub InserisciVariabile(ByVal nome As String, ByVal tipo As Variabili.TipiDatoVar, _
      ByRef indirizzo As Integer, ByVal flash As Boolean)

        ' A name already in the table is reused instead of added again, so running the generation
        ' twice does not create duplicates. It only asks, through the shared prompt, before
        ' overwriting.
        With mTWS
            Dim nVar As Variabili.Variable = .GetVariabileFromName(nome)
            If nVar Is Nothing Then
                ' Add returns the new entry, which is then filled in by the same assignments as a
                ' reused one.
                nVar = .Variables.Add(New Variabili.Variable)
            Else
                ' The prompt gets the existing and the new name, which match here because the
                ' lookup was by name. A previous "all" answer skips the dialog entirely.
                RichiestaSovrascrittura(nVar.Nome, nome)
                If Not _risposta Then
                    indirizzo += 1
                    Exit Sub
                End If
            End If
            nVar.TipoDato = tipo
            nVar.IsPlcINI = True
            ' Two forms of the same counter: TipoIndirizzo is 40000 plus the address as text, and
            ' NetworkAddress is the bare number. Address 7 gives "40007" and 7.
            nVar.TipoIndirizzo = CStr(40000 + indirizzo)
            nVar.Nome = nome
            nVar.Descrizione = ""
            nVar.IsOPC = False
            nVar.IsIsaGraf = True
            nVar.IsMovicon = False
            nVar.GruppoLetturaOPC = 1
            nVar.NetworkAddress = indirizzo
            ' The flash flag sets three properties at once: IsInputIsaGraf here, and Retain and
            ' Flash below.
            nVar.IsInputIsaGraf = flash
            nVar.Scaled = False
            ' Scaling bounds are filled with 0–10000 on both sides, but Scaled is False.
            nVar.ISIng = 0
            nVar.FSIng = 10000
            nVar.ISTec = 0
            nVar.FSTec = 10000
            nVar.Retain = flash
            nVar.Flash = flash
            nVar.IsPublic = True
            nVar.UdM = ""
        End With
        ' The counter also advances by one on the declined path above, so the address slots of the
        ' later variables never depend on the answers given.
        indirizzo += 1
    End Sub

    ''' <summary>
    ''' True when the slot at indice has a non-empty name. The index must exist in VarSet, because
    ''' Item is read directly.
    ''' </summary>
    Private Function TrovaVariabile(ByVal VarSet As Variabili.Variables, ByVal indice As Integer) As Boolean
        Return VarSet.Item(indice).Nome.Length > 0
    End Function

    ''' <summary>
    ''' Same test as TrovaVariabile for the bit collections used by the RTU modules.
    ''' </summary>
    Private Function TrovaVariabileBit(ByVal VarSet As Variabili.VariablesBit, ByVal indice As Integer) As Boolean
        Return VarSet.Item(indice).Nome.Length > 0
    End Function

    ''' <summary>
    ''' Slot-based overloads pass the slot's current name as the old name, so the prompt shows what
    ''' would be replaced.
    ''' </summary>
    Private Sub RichiestaSovrascrittura(ByVal index As Integer, ByVal varSet As Variabili.Variables, ByVal var As String)
        RichiestaSovrascrittura(GetNomeVar(varSet, index), var)
    End Sub


    Private Sub RichiestaSovrascrittura(ByVal index As Integer, ByVal varSet As Variabili.VariablesBit, ByVal var As String)
        RichiestaSovrascrittura(GetNomeVar(varSet, index), var)
    End Sub

    ''' <summary>
    ''' Shows the overwrite dialog and stores the answer in _risposta. The "all" answers also set
    ''' _tutti.
    ''' </summary>
    Private Sub RichiestaSovrascrittura(ByVal var1 As String, ByVal var2 As String)
        ' Once _tutti is set, no dialog is shown and _risposta keeps the last answer. A "yes to
        ' all" or "no to all" therefore applies to every later call until something clears _tutti.
        If Not _tutti Then
            With New Finestre.frmRichiestaSovrascrivi(var1, var2)
                ' If the dialog closes without OK, neither field changes, so the caller acts on
                ' the previous _risposta.
                If .ShowDialog = DialogResult.OK Then
                    Select Case .GetRisposta
                        Case Finestre.frmRichiestaSovrascrivi.Risposta.Si
                            _risposta = True
                        ' Yes to all: overwrite this variable and every later one without asking
                        ' again.
                        Case Finestre.frmRichiestaSovrascrivi.Risposta.SI_TUTTI
                            _tutti = True
                            _risposta = True
                        Case Finestre.frmRichiestaSovrascrivi.Risposta.No
                            _risposta = False
                        ' No to all: keep this variable and every later existing one. The caller
                        ' still advances its counter or skips the slot.
                        Case Finestre.frmRichiestaSovrascrivi.Risposta.NO_TUTTI
                            _tutti = True
                            _risposta = False
                        ' Any other answer counts as No and clears _tutti, so the next conflict
                        ' shows the dialog again.
                        Case Else
                            _tutti = False
                            _risposta = False
                    End Select
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Current name of the bit slot at i, used as the old name in the overwrite prompt.
    ''' </summary>
    Private Function GetNomeVar(ByVal a As Variabili.VariablesBit, ByVal i As Integer) As String
        Return a.Item(i).Nome
    End Function

    ''' <summary>
    ''' Same as the bit overload, for the analog Variables collection.
    ''' </summary>
    Private Function GetNomeVar(ByVal a As Variabili.Variables, ByVal i As Integer) As String
        Return a.Item(i).Nome
    End Function
#End Region

End Class

' Scans a range of bus addresses one at a time for modules, lists each one that answers, and lets
' the user add the listed modules to the PLC configuration. A click on the find button locks the
' form, sizes the progress bar to the range, and then either runs a configuration step first (TWS4
' family) or goes straight to probing the first address. Each probe runs through the shared async
' object, and its Completed handler records the result, moves to the next address and starts the
' next probe until the range is done. Cancellation, failure and error all end the scan through the
' same routine, which restores the controls and can add every listed module automatically.
Imports ZNET.Moduli
Imports ZNET.Config
Imports ZNET.modMain
Imports ZNET.AsyncOp
Imports ZNET.TestiNs
Imports Landador.Extensions

Namespace Finestre
Public Class frmTrovaModuli
    ''' <summary>
    ''' True while a scan runs. It blocks closing the form, turns the find button into a stop button
    ''' and keeps the insert button disabled.
    ''' </summary>
    Private mFaseRicerca As Boolean = False
    Private mAsync As AsyncOp
    Private mIndirizzoFinale As Integer
    Private mIndirizzoIniziale As Integer
    Private mIndirizzoCorrente As Integer
    ''' <summary>
    ''' Stays True until the find button is clicked, so a caller can tell through the read-only
    ''' property whether a scan was ever started.
    ''' </summary>
    Private mEsciSenzaFareNulla As Boolean = True
    Private mAltezzaFormCorta As Integer
    Private mAltezzaFormLunga As Integer

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
    End Sub

    ''' <summary>
    ''' Lets the caller hide the cancel button. Otherwise the same as the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal showBtnAnnulla As Boolean)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
        btnAnnulla.Visible = showBtnAnnulla
    End Sub

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If (e.KeyCode = Keys.F1) Then HTMLHelp.VisualizzaTopic(Me.Tag.ToString(), Nothing)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        HTMLHelp.VisualizzaTopic(Me.Tag.ToString(), Nothing)
    End Sub


    Private Sub txtIndirizzoIniziale_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzoIniziale.ValueChanged
        ' Keeps the start address at or below the end address by moving the other bound. For
        ' example, with the end at 5 and the start set to 8, the end becomes 8. That change fires
        ' the end handler, which then finds nothing to correct.
        If txtIndirizzoFinale.Value < txtIndirizzoIniziale.Value Then
            txtIndirizzoFinale.Value = txtIndirizzoIniziale.Value
        End If
    End Sub

    Private Sub txtIndirizzoFinale_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIndirizzoFinale.ValueChanged
        If Me.txtIndirizzoFinale.Value < Me.txtIndirizzoIniziale.Value Then
            Me.txtIndirizzoIniziale.Value = Me.txtIndirizzoFinale.Value
        End If
    End Sub

    Public ReadOnly Property EsciSenzaFareNulla() As Boolean
        Get
            Return mEsciSenzaFareNulla
        End Get
    End Property

#Region "Gestione form"

    Private Sub frmLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = Res.CommonRes.IconZNET

        mAltezzaFormCorta = Me.Height
        ' The long height is 48 pixels taller, enough to show the progress bar and the label
        ' during a scan.
        mAltezzaFormLunga = mAltezzaFormCorta + 48


        ' The async object is shared, so these handlers must be removed when the form closes.
        ' Otherwise a closed form would keep receiving its events.
        mAsync = OperazioniAsincrone
        AddHandler mAsync.Completed, AddressOf async_Completed
        AddHandler mAsync.Cancelled, AddressOf async_Cancelled
        AddHandler mAsync.Failed, AddressOf async_Failed
        AddHandler mAsync.[Error], AddressOf async_Error

    End Sub

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'non è possibile chiudere il form se è in corso una ricerca
        e.Cancel = mFaseRicerca
        If Not e.Cancel Then
            RemoveHandler mAsync.Completed, AddressOf async_Completed
            RemoveHandler mAsync.Cancelled, AddressOf async_Cancelled
            RemoveHandler mAsync.Failed, AddressOf async_Failed
            RemoveHandler mAsync.[Error], AddressOf async_Error
        End If
    End Sub

#End Region

    Private Sub LV_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV.SelectedIndexChanged
        ' During a scan the insert button stays disabled whatever is selected.
        If Not mFaseRicerca Then btnInserisciModuli.Enabled = (LV.SelectedItems.Count > 0)
    End Sub

    Private Sub btnTrova_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrova.Click
        mEsciSenzaFareNulla = False
        ' A second click while scanning only requests cancellation. The scan then ends through
        ' async_Cancelled.
        If mFaseRicerca Then
            mAsync.Cancel()
            Return
        End If

        inizioRicerca()
        mIndirizzoFinale = Convert.ToInt32(txtIndirizzoFinale.Value)
        mIndirizzoIniziale = Convert.ToInt32(txtIndirizzoIniziale.Value)
        mIndirizzoCorrente = mIndirizzoIniziale

        ' One step per address, inclusive. A range from 1 to 10 gives 10 steps, and checkMod
        ' increments the bar before each probe, so it reaches its maximum on the last address.
        PB.Maximum = (mIndirizzoFinale - mIndirizzoIniziale) + 1

        ' For this family the configuration step runs first. Its completion makes async_Completed
        ' start the probing.
        If PlcTWS.IsTWS4_Family Then
            mAsync.BeginMbConfToTWS()
        Else
            checkMod()
        End If
    End Sub

    Private Sub aggiungiModulo(ByVal lvi As ListViewItem)
        ' The item text is the address written by async_Completed.
        Dim add As Integer = Integer.Parse(lvi.Text)
        ' If the address is already used, answering No skips only this item. Answering Yes deletes
        ' the existing module before the new one is added.
        If PlcTWS.IsIndirizzoPresente(add) Then
            If MessageBox.Show(TestiLoc.Common.IndirizzoPresenteTM, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk) <> Windows.Forms.DialogResult.Yes Then
                Return 'continua con il prossimo modulo
            End If
            PlcTWS.EliminaModulo(PlcTWS.AddressToModulo(add))
            FormMain.EliminaModulo()
        End If
        Try
            Dim m As Modulo

            ' The tag holds the detected type. An invalid module is added as a generic one with
            ' version 0. Otherwise the settings are looked up by the type name shown in the second
            ' column.
            If CInt(lvi.Tag) = TipoModulo.NonValido Then
                m = PlcTWS.AggiungiModulo(CInt(lvi.Tag), add, 0, "Generico")
            Else
                Dim im As ImpostazioniModulo = ImpostazioniModuli.GetImpostazioniModulo(lvi.SubItems(1).Text)
                m = PlcTWS.AggiungiModulo(im.Tipo, add, im.Versione, "")
            End If

            m.IndirizzoReg = m.Indirizzo
            m.AddVariableNames(True)

            m.BaudRate = BaudrateToID(m, PlcTWS.Serials(1).BaudRate)

            FormMain.AggiungiModulo(m)
            FormMain.AggiornaModuli()
            ' Once any module has been added, closing the dialog returns OK.
            btnChiudi.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ' A failure is logged and the loop goes on with the next item.
            MainLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub btnInserisciModuli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInserisciModuli.Click
        For Each lvi As ListViewItem In LV.SelectedItems
            aggiungiModulo(lvi)
        Next
    End Sub

    Private Sub inserisciTuttiModuli()
        For Each lvi As ListViewItem In LV.Items
            aggiungiModulo(lvi)
        Next
    End Sub

    Private Sub checkMod()
        PB.Value += 1
        lblTesto.Text = TestiLoc.Common.RicercaModulo.FormatWith(mIndirizzoCorrente)
        mAsync.BeginCheckTipoModulo(mIndirizzoCorrente)
    End Sub

    Private Sub inizioRicerca()
        mFaseRicerca = True

        btnTrova.Text = "St&op"

        Me.Height = mAltezzaFormLunga

        LV.Items.Clear()

        btnInserisciModuli.Enabled = False
        btnChiudi.Enabled = False
        btnHelp.Enabled = False
        txtIndirizzoFinale.Enabled = False
        txtIndirizzoIniziale.Enabled = False
        PB.Visible = True
        lblTesto.Visible = True
    End Sub

    Private Sub fineRicerca()
        mFaseRicerca = False
        PB.Visible = False
        lblTesto.Visible = False
        PB.Value = 0

        Me.Height = mAltezzaFormCorta

        btnChiudi.Enabled = True
        btnHelp.Enabled = True
        txtIndirizzoFinale.Enabled = True
        txtIndirizzoIniziale.Enabled = True
        btnTrova.Text = TestiLoc.Common.Trova

        ' With auto-add checked, every listed module is inserted at the end of the scan, including
        ' one that was cancelled.
        If chkAutoAdd.Checked Then inserisciTuttiModuli()
    End Sub

#Region "Gestione background"

    Private Sub async_Completed(ByVal sender As Object, ByVal e As EventArgs)
        ' The completion of the configuration step waits one second and then probes the first
        ' address, without advancing it.
        If mAsync.OperazioneCorrente = Operazione.MbConfToTWS Then
            System.Threading.Thread.Sleep(1000)
            checkMod()
            Return
        End If

        Dim tipomodulo As TipoModulo = mAsync.TrovaModuloResult
        ' NONE means nothing answered at this address: nothing is listed and the scan moves on.
        If tipomodulo <> TipoModulo.NONE Then
            'il modulo è stato trovato e posso inizializzarlo
            Dim item As New ListViewItem(mIndirizzoCorrente.ToString)
            If tipomodulo = TipoModulo.NonValido Then
                item.SubItems.Add(TipoModulo.NonValido.ToString)
            Else
                ' An unknown type and version combination is listed and tagged as not valid, so
                ' inserting it adds a generic module.
                Dim im As ImpostazioniModulo = ImpostazioniModuli.GetImpostazioniModulo(tipomodulo, mAsync.VersioneResult)
                If im Is Nothing Then
                    item.SubItems.Add(TipoModulo.NonValido.ToString)
                    tipomodulo = TipoModulo.NonValido
                Else
                    item.SubItems.Add(im.NomeTipo)
                End If
            End If
            item.Tag = tipomodulo
            LV.Items.Add(item)
            LV.Refresh()
        End If

        mIndirizzoCorrente += 1

        ' Past the final address the scan ends. Otherwise the next probe starts, so the addresses
        ' are checked strictly in order, one at a time.
        If mIndirizzoCorrente > mIndirizzoFinale Then
            fineRicerca()
        Else
            'prosegui col prossimo modulo
            checkMod()
        End If
    End Sub

    ''' <summary>
    ''' Cancellation, failure and error all just end the scan. The modules found so far stay listed.
    ''' </summary>
    Private Sub async_Cancelled(ByVal sender As Object, ByVal e As EventArgs)
        fineRicerca()
    End Sub

    Private Sub async_Failed(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        fineRicerca()
    End Sub

    Private Sub async_Error(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs)
        fineRicerca()
    End Sub

#End Region
End Class
End Namespace

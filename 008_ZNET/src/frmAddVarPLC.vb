' Collects the settings for one or more new PLC variables and, when OK is pressed, turns them into
' Variable objects stored in VariabiliNuove for the caller to read after the dialog closes. The
' constructor must supply the TWS and the digital flag before Load runs Init, because both the
' combo contents and every network address depend on them. The checkbox handlers chain into each
' other: Flash and Retain exclude each other, OPC forces IsPublic, and clearing IsPublic clears
' OPC. txtNetworkAddress only previews an address, since Save asks MemoriaFlash.GetIndexNA for
' each variable's address.
Option Explicit On
Imports Landador.Controlli
Imports ZNET.Variabili

''' <summary>
''' Form di inserimento nuove variabili PLC. 
''' </summary>
Public Class frmAddVarPLC
    ''' <summary>
    ''' Collezione delle variabili inserite
    ''' </summary>
    Public VariabiliNuove As New Variables
    ''' <summary>
    ''' Source of the flash and PLC address indices used by both the preview handlers and Save.
    ''' </summary>
    Dim mPlcTWS As TWS
    ''' <summary>
    ''' When True, every variable is saved as tdBOOL whatever the combo shows.
    ''' </summary>
    Dim mDigital As Boolean
    ''' <summary>
    ''' Marks name text boxes whose content fails their own validation.
    ''' </summary>
    Dim EP As New ErrorProvider(Me)

#Region "Costruttori"
    Sub New(ByVal t As TWS, ByVal digital As Boolean)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' Stored here so that Init, which runs later from Load, can read it.
        mDigital = digital
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mPlcTWS = t
    End Sub
#End Region

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        Init()
    End Sub

    Private Sub Init()
        With cmbTipoDato
            .Items.Clear()
            ' The "Boolean" entry is only shown to the user, because Save checks mDigital and
            ' never reads the combo text in this case.
            If mDigital Then
                .Items.Add("Boolean")
                cmbTipoDato.Enabled = False
            Else
                ' The enum values themselves are added, so the combo Text is their ToString name,
                ' which is what Save compares against.
                .Items.Add(TipiDatoVar.tdINT)
                .Items.Add(TipiDatoVar.tdREAL)
            End If
            ' Selecting the first entry keeps Text non-empty, so Save always finds either the
            ' tdINT name or another value that maps to tdREAL.
            .SelectedIndex = 0
        End With
        txtNetworkAddress.Value = 0
        Dim i As Integer
        For i = 0 To 3
            cmbGruppoOPC.Items.Add(i)
        Next
        ' Items are the integers 0 to 3, so index 1 selects group 1.
        cmbGruppoOPC.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Called only from btnOK_Click, and it appends to VariabiliNuove rather than replacing it.
    ''' </summary>
    Public Sub Save()
        Dim v As Variable
        If chkMultiple.Checked Then
            Dim Da As Integer = Convert.ToInt32(nudDa.Value)
            Dim A As Integer = Convert.ToInt32(nudA.Value)
            Dim j As Integer
            ' The range is inclusive, and the nudDa/nudA handlers keep Da at or below A, so at
            ' least one variable is built; Da = A gives exactly one.
            For j = Da To A
                v = New Variable
                With v
                    .TipoRegistro = TipoRegistro.Tag
                    If mDigital Then
                        .TipoDato = TipiDatoVar.tdBOOL
                    Else
                        ' Any text other than the tdINT name maps to tdREAL.
                        If CType(cmbTipoDato.Text, String) = TipiDatoVar.tdINT.ToString() Then
                            .TipoDato = TipiDatoVar.tdINT
                        Else
                            .TipoDato = TipiDatoVar.tdREAL
                        End If
                    End If

                    .GruppoLetturaOPC = 1
                    .Descrizione = txtDescrizione.Text
                    .UdM = txtUdm.Text
                    .IsIsaGraf = True
                    .IsMovicon = chkMovicon.Checked
                    .IsOPC = chkOPC.Checked
                    .Retain = chkRetain.Checked
                    .Flash = chkFlash.Checked
                    .IsPublic = chkIsPublic.Checked
                    ' The number is left-padded with zeros to nudCifre digits but never cut:
                    ' prefix "Tag", j = 7, 3 digits and suffix "_X" give "Tag007_X", while j =
                    ' 1234 with 3 digits gives "Tag1234_X".
                    .Nome = txtNome.Text & j.ToString.PadLeft(Convert.ToInt32(nudCifre.Value), "0"c) & txtNomeSuff.Text
                    If .Flash Then
                        ' GetIndexNA is called once per variable, so each one receives whatever
                        ' index that call returns at that moment in the loop.
                        .NetworkAddress = mPlcTWS.MemoriaFlash.GetIndexNA(ZNET.TWS.TipoIndiceNA.IndiceFlash)
                    Else
                        .NetworkAddress = mPlcTWS.MemoriaFlash.GetIndexNA(ZNET.TWS.TipoIndiceNA.IndicePLC)
                    End If
                    ' The register number always mirrors the network address.
                    .NumRegistro = .NetworkAddress
                End With
                Me.VariabiliNuove.Add(v)
            Next
        Else
            v = New Variable
            With v
                .TipoRegistro = TipoRegistro.Tag
                If mDigital Then
                    .TipoDato = TipiDatoVar.tdBOOL
                Else
                    If CType(cmbTipoDato.Text, String) = TipiDatoVar.tdINT.ToString() Then
                        .TipoDato = TipiDatoVar.tdINT
                    Else
                        .TipoDato = TipiDatoVar.tdREAL
                    End If
                End If
                .GruppoLetturaOPC = 1
                .Descrizione = txtDescrizione.Text
                .UdM = txtUdm.Text
                .IsIsaGraf = True
                .IsMovicon = chkMovicon.Checked
                .IsOPC = chkOPC.Checked
                .Retain = chkRetain.Checked
                .Flash = chkFlash.Checked
                .IsPublic = chkIsPublic.Checked
                .Nome = txtNome.Text
                If .Flash Then
                    .NetworkAddress = mPlcTWS.MemoriaFlash.GetIndexNA(ZNET.TWS.TipoIndiceNA.IndiceFlash)
                Else
                    .NetworkAddress = mPlcTWS.MemoriaFlash.GetIndexNA(ZNET.TWS.TipoIndiceNA.IndicePLC)
                End If
                .NumRegistro = .NetworkAddress
            End With
            Me.VariabiliNuove.Add(v)
        End If
    End Sub

    Private Sub Modifica(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.btnOK.Enabled = Me.OK
    End Sub

    ''' <summary>
    ''' Both name boxes show their own error, but OK() checks only txtNome, so an invalid suffix
    ''' shows an error without disabling OK.
    ''' </summary>
    Private Sub ValidazioneNome(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNome.TextChanged, txtNomeSuff.TextChanged
        Dim tb As RegExTextBox2
        tb = sender
        If tb.IsValid Then
            EP.SetError(tb, "")
        Else
            EP.SetError(tb, tb.GetErrorMessage)
        End If
        Me.btnOK.Enabled = Me.OK
    End Sub

    Private Function OK() As Boolean
        OK = txtNome.IsValid
    End Function

    ''' <summary>
    ''' Closing without Save leaves VariabiliNuove unchanged and DialogResult not set to OK.
    ''' </summary>
    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Save must run before the dialog closes so the caller finds VariabiliNuove filled when it
        ' sees DialogResult.OK.
        Call Save()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub chkMultiple_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMultiple.CheckedChanged
        ' The suffix and range controls only affect the result in multiple mode, so they are shown
        ' or enabled only while it is checked.
        txtNomeSuff.Visible = chkMultiple.Checked
        lblMeno.Visible = chkMultiple.Checked
        nudA.Enabled = chkMultiple.Checked
        nudCifre.Enabled = chkMultiple.Checked
        nudDa.Enabled = chkMultiple.Checked
    End Sub

    Private Sub nudDa_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudDa.ValueChanged
        ' Raising Da above A pulls A up with it: with A = 3, setting Da to 5 makes A 5.
        If nudA.Value < nudDa.Value Then
            nudA.Value = nudDa.Value
        End If
    End Sub

    Private Sub nudA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudA.ValueChanged
        If nudA.Value < nudDa.Value Then
            nudDa.Value = nudA.Value
        End If
    End Sub

    Private Sub chkFlash_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFlash.CheckedChanged
        If chkFlash.Checked Then
            ' Previews the next flash index. Clearing Retain fires chkRetain's handler, which does
            ' nothing when unchecked, so the two handlers cannot loop.
            Call Config.SetNumericUpDownValue(txtNetworkAddress, mPlcTWS.MemoriaFlash.IndiceFlash + 1)
            chkRetain.Checked = False
        ElseIf chkIsPublic.Checked Then
            Call Config.SetNumericUpDownValue(txtNetworkAddress, mPlcTWS.MemoriaFlash.IndicePLC + 1)
        Else
            txtNetworkAddress.Value = 0
        End If

    End Sub

    Private Sub chkOPC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOPC.CheckedChanged
        ' Checking OPC checks IsPublic, whose handler then fills a zero preview address.
        If chkOPC.Checked Then chkIsPublic.Checked = True
    End Sub

    Private Sub chkIsPublic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsPublic.CheckedChanged
        If chkIsPublic.Checked Then
            ' Keeps a flash address already shown and only fills the address when it is still
            ' zero.
            If txtNetworkAddress.Value = 0 Then
                Call Config.SetNumericUpDownValue(txtNetworkAddress, mPlcTWS.MemoriaFlash.IndicePLC + 1)
            End If
        Else
            chkOPC.Checked = False
            ' A flash variable keeps its flash preview even when it is no longer public.
            If Not chkFlash.Checked Then
                txtNetworkAddress.Value = 0
            End If
        End If

    End Sub

    Private Sub chkRetain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRetain.CheckedChanged
        ' Together with chkFlash's handler, this stops Retain and Flash from being checked at the
        ' same time.
        If chkRetain.Checked Then chkFlash.Checked = False
    End Sub
End Class

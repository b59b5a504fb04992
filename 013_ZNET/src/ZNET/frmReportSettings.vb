' A dialog that edits a ReportSettings object in place. The constructor copies the settings into
' the controls. The logo, printer and checkbox handlers change only the controls.
' salvaImpostazioniAttuali writes the controls back into the same object, and it runs only when OK
' is pressed. Chart types and printed elements are kept as bit masks, one checkbox per flag.
Imports Landador.Extensions

Namespace ZNET
Public Class frmReportSettings


#Region " "

    ''' <summary>
    ''' When fromTrendViewer is False the date pickers are switched on here; otherwise they keep the
    ''' state the designer gave them.
    ''' </summary>
    Public Sub New(ByVal settings As ReportSettings, ByVal fromTrendViewer As Boolean)
        InitializeComponent()
        mFromTV = fromTrendViewer

        If Not fromTrendViewer Then
            startDate.Enabled = True
            endDate.Enabled = True
        End If

        mSettings = settings
        caricaImpostazioniPresenti()

    End Sub

    Private Sub caricaImpostazioniPresenti()

        With mSettings

            If .LogoAzienda IsNot Nothing Then
                pbLogo.Image = .LogoAzienda
            End If

            txtNomeAzienda.Text = .NomeAzienda

            ' carico i canali da nascondere
            Dim count As Int32 = 0
            ' The loop stops at the first Nothing entry, so {"A","B",Nothing,"C"} adds two
            ' channels and the label shows 2.
            For Each p As String In .ListaPenne
                If p Is Nothing Then Exit For
                lbCanali.Items.Add(p)
                count += 1
            Next
            lblCanali.Text = CStr(count)

            startDate.Value = .DataIniziale
            endDate.Value = .DataFinale

            ' Each checkbox is checked when its bit is set in the mask, whatever other bits are
            ' set.
            chkLineaContinua.Checked = (.Grafico And ReportSettings.TipoGrafico.LineaContinua) <> 0
            chkIstogramma.Checked = (.Grafico And ReportSettings.TipoGrafico.Istogramma) <> 0

            chkGrafico.Checked = (.StampaElementi And ReportSettings.Elementi.Grafico) <> 0
            ' The chart-type group is enabled only while the chart is selected for printing, and
            ' the CheckedChanged handler keeps it that way afterwards.
            gbTipoGrafico.Enabled = chkGrafico.Checked

            chkTabella.Checked = (.StampaElementi And ReportSettings.Elementi.Tabella) <> 0
            chkAllarmi.Checked = (.StampaElementi And ReportSettings.Elementi.Allarmi) <> 0

            ' The stored printer settings are attached to ps through a new PrintDocument. They are
            ' read back from ps.PrinterSettings on save.
            Dim pdoc As New System.Drawing.Printing.PrintDocument
            pdoc.PrinterSettings = .SettingsStampante
            ps.Document = pdoc

        End With

    End Sub
#End Region

#Region " Event Handlers "

    Private Sub chkGrafico_CheckedChanged(sender As Object, e As EventArgs) Handles chkGrafico.CheckedChanged
        gbTipoGrafico.Enabled = chkGrafico.Checked
    End Sub

    Private Sub btnLogo_Click(sender As Object, e As EventArgs) Handles btnLogo.Click

        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                Dim img = Image.FromFile(ofd.FileName)
                ' Both sides must be at most 200 pixels; a 250x100 image is rejected, and the logo
                ' already shown is kept.
                If img.Width > 200 Or img.Height > 200 Then
                    ' The rejected image is disposed here, because it never reaches the picture
                    ' box.
                    img.Dispose()
                    img = Nothing
                    MsgBox(TestiLoc.LogoTroppoGrande.FormatWith(200, 200))
                Else
                    pbLogo.Image = img
                End If

            Catch ex As Exception
                ' Any failure while loading the file shows an error and keeps the current logo.
                MsgBox(TestiLoc.ErorreCaricamentoImmagine)
            End Try
        End If

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' Settings are written back before DialogResult is set, so the caller sees the updated
        ' object once the dialog closes.
        salvaImpostazioniAttuali()
        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnPrinterSettings_Click(sender As Object, e As EventArgs) Handles btnPrinterSettings.Click

        ' frmStampante starts from the stored settings, not from any choice already made in ps.
        ' Its result goes only to ps and reaches mSettings only on OK.
        Dim f As New frmStampante(mSettings.SettingsStampante)
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ps.PrinterSettings = f.Settings
        End If

    End Sub


    Private Sub btnRemoveImg_Click(sender As Object, e As EventArgs) Handles btnRemoveImg.Click
        pbLogo.Image = Nothing
    End Sub
#End Region

#Region " Other methods "

    ''' <summary>
    ''' Both masks are rebuilt from zero, so unchecked boxes clear their bits. For example, line
    ''' chart plus table gives Grafico = LineaContinua and StampaElementi = Tabella.
    ''' </summary>
    Private Sub salvaImpostazioniAttuali()
        With mSettings
            .LogoAzienda = pbLogo.Image
            .NomeAzienda = txtNomeAzienda.Text
            .DataIniziale = startDate.Value
            .DataFinale = endDate.Value

            ' tipo di grafico
            .Grafico = ReportSettings.TipoGrafico.Nessuno
            If chkLineaContinua.Checked Then
                .Grafico = .Grafico Or ReportSettings.TipoGrafico.LineaContinua
            End If
            If chkIstogramma.Checked Then
                .Grafico = .Grafico Or ReportSettings.TipoGrafico.Istogramma
            End If

            ' elementi da stampare
            .StampaElementi = ReportSettings.Elementi.Niente
            If chkGrafico.Checked Then
                .StampaElementi = .StampaElementi Or ReportSettings.Elementi.Grafico
            End If

            If chkTabella.Checked Then
                .StampaElementi = .StampaElementi Or ReportSettings.Elementi.Tabella
            End If

            If chkAllarmi.Checked Then
                .StampaElementi = .StampaElementi Or ReportSettings.Elementi.Allarmi
            End If

            ' salvo le impostazioni stampante
            .SettingsStampante = ps.PrinterSettings

        End With
    End Sub

#End Region

#Region " propietà "
    ''' <summary>
    ''' Returns the instance passed to the constructor. It holds the edits only after OK.
    ''' </summary>
    Public ReadOnly Property Settings() As ReportSettings
        Get
            Return mSettings
        End Get
    End Property

    Private mFromTV As Boolean
    Private mSettings As ReportSettings
#End Region

    Private Sub lbCanali_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbCanali.SelectedIndexChanged

        ' When opened from the trend viewer, the label keeps the count of channels loaded.
        ' Otherwise it shows how many channels are selected.
        If mFromTV = False Then
            lblCanali.Text = CStr(lbCanali.SelectedItems.Count)
        End If

    End Sub
End Class
End Namespace

' Shows an options dialog that edits the shared settings object in modMain.Setting. On load, the
' form fills its controls from those settings and lists the installed printers. apply copies the
' control values back into the settings, then writes the language index to an INI file. OK applies
' the changes and closes the form, Apply only applies them, and Cancel closes the form without
' applying them. Callers can read LanguageEdited to learn whether the chosen language differs from
' the current UI culture.
Imports System.Threading
Imports Landador.Extensions
Imports Dratefen.CommonRes

Namespace ZNET
Friend Class frmOpzioni
    Inherits System.Windows.Forms.Form

    Dim mPageSettings As New Printing.PageSettings
    Const chLanguage As String = "Language"
	Const sezSettings As String = "Settings"
    Public Sub New()
        InitializeComponent()
        ' The order of these items sets the combo indices, and Load and apply use
        ' modMain.Setting.Language directly as that index.
        cmbLingua.Items.Add("Italiano (Italian)")
        cmbLingua.Items.Add("English")
    End Sub

    Private Sub frmLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconDataRecorder
        init()
        With modMain.Setting
            cmbLingua.SelectedIndex = .Language
            txtAutoUpdate.Value = .AutoUpdateSeconds
            lblChartBackColor.BackColor = Color.FromArgb(.ChartBackColor)
            lblChartForeColor.BackColor = Color.FromArgb(.ChartForeColor)
            chkShowMinMax.Checked = .ShowMinMax
            chkColoriCasuali.Checked = .ColoriCasuali
            txtNumeroDecimali.SetValue(.NumeroDecimali)
            cmbStampante.Text = .PrinterName
            rbColori.Checked = .StampaAColori
            rbBW.Checked = Not .StampaAColori
            If .LogoAzienda IsNot Nothing Then
                pbLogo.Image = .LogoAzienda
            End If
            txtNomeAzienda.Text = .NomeAzienda
        End With
    End Sub

    Private Sub init()
        ' The printer list must be filled before Load assigns PrinterName to cmbStampante.Text.
        For Each name As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            cmbStampante.Items.Add(name)
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        apply()
        Me.Close()
    End Sub

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        apply()
    End Sub

    Private Sub apply()
        With modMain.Setting
            .Language = cmbLingua.SelectedIndex
            ' Decimal.ToInt32 truncates any fraction toward zero, so 4.9 is stored as 4.
            .AutoUpdateSeconds = Decimal.ToInt32(txtAutoUpdate.Value)
            .ChartBackColor = lblChartBackColor.BackColor.ToArgb
            .ChartForeColor = lblChartForeColor.BackColor.ToArgb
            .NumeroDecimali = txtNumeroDecimali.IntegerValue
            .ShowMinMax = chkShowMinMax.Checked
            .ColoriCasuali = chkColoriCasuali.Checked
            .PrinterName = cmbStampante.Text
            .StampaAColori = rbColori.Checked
            .LogoAzienda = pbLogo.Image
            .NomeAzienda = txtNomeAzienda.Text
        End With
		' Of all the settings, only the language index goes to this INI file, under the Settings
		' section with the key Language.
		Dim writer As New Landador.Configurazione.INI
        writer.Sezione = sezSettings
        writer.ScriviChiave(chLanguage, Setting.Language.ToString)
        writer.SaveFile(modMain.FileLingua)
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

    End Sub

    ''' <summary>
    ''' Both color labels share this handler. Each label's BackColor holds the picked color, and
    ''' apply later stores it with ToArgb.
    ''' </summary>
    Private Sub lblChartBackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblChartBackColor.Click, lblChartForeColor.Click
        Dim cd As New ColorDialog
        Dim l As Label = DirectCast(sender, Label)
        cd.Color = l.BackColor
        If cd.ShowDialog = DialogResult.OK Then
            l.BackColor = cd.Color
        End If
    End Sub

    Public ReadOnly Property LanguageEdited() As Boolean
        Get
            Dim newlanguage As Languages
            ' Only a UI culture named exactly "it" maps to Italiano, and any other name, such as
            ' "en-US", maps to English. The property is True when the saved language differs from
            ' that result.
            If Thread.CurrentThread.CurrentUICulture.Name = "it" Then
                newlanguage = Languages.Italiano
            Else
                newlanguage = Languages.English
            End If

            If Setting.Language <> newlanguage Then
                Return True
            End If
            Return False
        End Get
    End Property

    Private Sub btnRemoveImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveImg.Click
        pbLogo.Image = Nothing
    End Sub

    Private Sub btnLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogo.Click
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Dim img As Image = Image.FromFile(ofd.FileName)
                ' A 250x100 image is rejected because its width exceeds 200, while a 200x200 image
                ' is accepted. Disposing the rejected image releases the file that Image.FromFile
                ' keeps open.
                If img.Width > 200 Or img.Height > 200 Then
                    img.Dispose()
                    img = Nothing
                    MsgBox(TestiLoc.LogoTroppoGrande.FormatWith(200, 200))
                Else
                    ' After a rejection the previous logo is kept.
                    pbLogo.Image = img
                End If
            Catch ex As Exception
                MsgBox(TestiLoc.ErorreCaricamentoImmagine)
            End Try
        End If
    End Sub
End Class
End Namespace

' A user control that edits the report settings of a project's data recorder: printer, which parts
' print automatically, company name and logo. DR2Ctl fills the printer list, copies the recorder's
' values into the controls and then sets mInitOK. After that, each edit handler calls ctl2DR,
' which writes every control back to the recorder and raises TextChanged so the host can see a
' change. DR2Ctl must run before edits are saved, because ctl2DR does nothing until mInitOK is
' True.
#Region " Imports "

Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices

#End Region

Namespace ZNET
Public Class ctlReport
#Region " Interop "

#End Region

#Region " Costanti "

#End Region

#Region " Membri "

    Private mPrj As Project
    Private mDR As DataRec.DataRecorder
    ''' <summary>
    ''' Stays False while DR2Ctl fills the controls, so the change events that filling fires do not
    ''' write half-loaded values back to the recorder.
    ''' </summary>
    Private mInitOK As Boolean = False

    ''' <summary>
    ''' Shows the validation message next to a RegExTextBox2 whose content is not valid.
    ''' </summary>
    Private mEP As ErrorProvider = New ErrorProvider(Me)

    'Massime dimensioni per l'immagine aziendale
    Friend Const MAX_IMAGE_WIDTH As Integer = 200
    Friend Const MAX_IMAGE_HEIGHT As Integer = 200

#End Region

#Region " Costruttori "

	Public Sub New()

		MyBase.New()

		'Chiamata richiesta da Progettazione Windows Form.
		InitializeComponent()

	End Sub

#End Region

#Region " Properties "

#End Region

#Region " Funzioni "

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bp.Blend = New Landador.Controlli.BlendFill(Landador.Controlli.BlendStyle.ToStatusBar, Render.ToolBarGradientColor2, Render.ToolBarGradientColor1)
    End Sub

    Private Sub init()
        ' riempe il combo con le stampanti disponibili
        For Each s As String In PrinterSettings.InstalledPrinters


            cmbStampante.Items.Add(s)
        Next
    End Sub

#End Region

#Region " Metodi "
    Public Sub DR2Ctl(ByVal prj As Project)
        mPrj = prj
        mDR = prj.DR
        init()
        With mDR
            ' associa il percorso
            cmbStampante.Text = .PrinterName
            ' associa se è attiva la stampa automatica delle allarmi
            chkAllarmi.Checked = .IsReportAlarm
            ' associa se è attiva la stampa del grafico
            chkGrafico.Checked = .IsReportGraph
            ' associa se è attiva la stampa della tabella dati sottostante il grafico
            chkTabella.Checked = .IsReportTable
            chkAutomaticReport.Checked = .IsAutomaticReport
            ' The group of report parts is editable only while automatic reporting is on;
            ' chkAutomaticReport_CheckedChanged keeps the same rule afterwards.
            gbElementi.Enabled = chkAutomaticReport.Checked
            txtNomeAzienda.Text = .CompanyName
            pbLogo.Image = .CompanyLogo
        End With
        mInitOK = True
    End Sub

    ''' <summary>
    ''' Copies all fields on every call, not just the one that changed, so the recorder always
    ''' matches the whole form.
    ''' </summary>
    Private Sub ctl2DR(ByVal e As System.EventArgs)
        If Not mInitOK Then Return

        With mDR
            ' associa il percorso
            .PrinterName = cmbStampante.Text
            ' associa se è attiva la stampa automatica delle allarmi
            .IsReportAlarm = chkAllarmi.Checked
            ' associa se è attiva la stampa del grafico
            .IsReportGraph = chkGrafico.Checked
            ' associa se è attiva la stampa della tabella dati sottostante il grafico
            .IsReportTable = chkTabella.Checked
            .IsAutomaticReport = chkAutomaticReport.Checked

            .CompanyName = txtNomeAzienda.Text
            ' A removed logo leaves the PictureBox empty, so Nothing is stored as the logo.
            .CompanyLogo = CType(pbLogo.Image, Bitmap)
        End With

        ' Passes on the triggering event's arguments so a host listening to TextChanged learns
        ' that a setting changed.
        OnTextChanged(e)
    End Sub

#End Region

#Region " Eventi "

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Dispose()
    End Sub

    'Evento triggerato se qualcosa cambia...
    Private Sub modificato(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNomeAzienda.TextChanged, chkTabella.CheckedChanged, chkAllarmi.CheckedChanged, chkGrafico.CheckedChanged, cmbStampante.SelectedIndexChanged, chkAutomaticReport.CheckedChanged

        Dim rex As Landador.Controlli.RegExTextBox2
        ' Only RegExTextBox2 senders are validated; checkboxes and the combo go straight to
        ' ctl2DR.
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            rex = CType(sender, Landador.Controlli.RegExTextBox2)
            If rex.IsValid Then
                mEP.SetError(rex, String.Empty)
            Else
                mEP.SetError(rex, rex.GetErrorMessage())
            End If
        End If

        ctl2DR(e)
    End Sub

    Private Sub btnRemoveImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveImg.Click
        pbLogo.Image = Nothing
        ctl2DR(e)
    End Sub

    Private Sub btnLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogo.Click
        If ofd.ShowDialog() = DialogResult.OK Then
            Try
                Dim b As New Bitmap(ofd.FileName)

                ' An image of 250x100 is rejected because its width exceeds 200, while one of
                ' 200x200 is accepted.
                If b.Width > MAX_IMAGE_WIDTH OrElse b.Height > MAX_IMAGE_HEIGHT Then
                    MsgBox(Risorse.Testi.ctlReportImageTooBig, MsgBoxStyle.Information)
                    ' The rejected bitmap is never shown, so it is disposed here.
                    b.Dispose()
                Else
                    pbLogo.Image = b
                    ctl2DR(e)
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' chkAutomaticReport also raises modificato, so this change is saved as well as enabling or
    ''' disabling the group.
    ''' </summary>
    Private Sub chkAutomaticReport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutomaticReport.CheckedChanged
        gbElementi.Enabled = chkAutomaticReport.Checked

    End Sub
#End Region

End Class
End Namespace

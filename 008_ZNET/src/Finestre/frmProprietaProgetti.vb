' A dialog that shows the current TWS project's properties (name, author, creation and
' last-modified dates, version) side by side with those of a second source, in the labels ending
' in Z. The second source is either a DownloadState object or the "Generale" section of an INI
' program file, depending on which Init overload the caller uses before showing the form. Dates
' are shown in the "F" format of the configured culture, and a date that cannot be read is shown
' as "???". Closing with OK returns DialogResult.Yes.
Option Explicit On

Imports Landador.Utility
Imports ZNET.Utility
Imports Landador.Configurazione

Namespace Finestre
Public Class frmProprietaProgetti

    ''' <summary>
    ''' Set by both Init overloads and used only inside them.
    ''' </summary>
    Private mTWS As TWS
    ''' <summary>
    ''' Set only by the file-based Init overload.
    ''' </summary>
    Private mFile As String

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Setting DialogResult closes a modal dialog, and the caller receives Yes rather than OK.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
    End Sub

    ''' <summary>
    ''' Procedure di inizializzazione: the device's project data from its download-state file (the
    ''' older main window's send).
    ''' </summary>
    Public Sub Init(ByVal plc As TWS, ByVal ds As DownloadState)
        ' This one culture formats every date on the form, so both columns use the same long
        ' format.
        Dim aCulture As Globalization.CultureInfo = Config.GetCultureInfo
        'plc corrente
        mTWS = plc

        With Me
            .lblNome.Text = mTWS.Opzioni.NomeProgetto
            .lblNomeZ.Text = ds.NomeProgetto

            .lblAutore.Text = mTWS.Opzioni.AutoreProgetto
            .lblAutoreZ.Text = ds.AutoreProgetto

            .lblDataCreazione.Text = mTWS.Opzioni.DataCreazione.ToString("F", aCulture)
            ' If formatting the downloaded date throws, the label shows "???" and the rest of the
            ' form still fills in.
            Try
                .lblDataCreazioneZ.Text = ds.DataCreazione.ToString("F", aCulture)
            Catch ex As Exception
                .lblDataCreazioneZ.Text = "???"
            End Try

            .lblDataUltimaModifica.Text = mTWS.Opzioni.DataUltimaModifica.ToString("F", aCulture)
            Try
                .lblDataUltimaModificaZ.Text = ds.DataUltimaModifica.ToString("F", aCulture)
            Catch ex As Exception
                .lblDataUltimaModificaZ.Text = "???"
            End Try

            .lblVersione.Text = Landador.Configurazione.App.Versione
            .lblVersioneZ.Text = ds.Versione

        End With

    End Sub

    Public Sub Init(ByVal plc As TWS, ByVal file As String)
        Dim info As System.Globalization.CultureInfo = Config.GetCultureInfo
        Dim ini As Landador.Configurazione.INI
        Dim sDataCreazione As DateTime
        Dim sDataModifica As DateTime

        'Memorizzo dei parametri
        mTWS = plc
        mFile = file

        ini = New INI()
        'Carico dati dal file di programma
        ini.File = mFile
        ' The file must be loaded and the section set before any LeggiChiave call.
        ini.LoadFile()
        ini.Sezione = "Generale"
        'Imposto proprietà di progetto
        lblNome.Text = mTWS.Opzioni.NomeProgetto
        ' A missing key gives the "" default, which leaves the label blank.
        lblNomeZ.Text = ini.LeggiChiave("NomeProgetto", "")
        lblAutore.Text = mTWS.Opzioni.AutoreProgetto
        lblAutoreZ.Text = ini.LeggiChiave("AutoreProgetto", "")
        lblDataCreazione.Text = mTWS.Opzioni.DataCreazione.ToString("F", info)
        Try
            ' The stored text is parsed with the invariant format and then shown in the configured
            ' culture. An empty or missing key makes Parse throw, so the label shows "???".
            sDataCreazione = DateTime.Parse(ini.LeggiChiave("DataCreazione", ""), System.Globalization.DateTimeFormatInfo.InvariantInfo)
            lblDataCreazioneZ.Text = sDataCreazione.ToString("F", info)
        Catch ex As Exception
            lblDataCreazioneZ.Text = "???"
        End Try
        lblDataUltimaModifica.Text = mTWS.Opzioni.DataUltimaModifica.ToString("F", info)
        Try
            sDataModifica = DateTime.Parse(ini.LeggiChiave("DataUltimaModifica", ""), System.Globalization.DateTimeFormatInfo.InvariantInfo)
            lblDataUltimaModificaZ.Text = sDataModifica.ToString("F", info)
        Catch ex As Exception
            lblDataUltimaModificaZ.Text = "???"
        End Try

        lblVersione.Text = App.Versione
        lblVersioneZ.Text = ini.LeggiChiave("Versione", "")
    End Sub
End Class
End Namespace

''' <summary>
''' Shows a project's properties side by side: values from the current PLC's options next to the
''' ones stored in the "Generale" section of an INI file. Init must run before the form is shown,
''' because it fills every label.
''' </summary>
Public Class frmProprietaProgetti
    Inherits System.Windows.Forms.Form

    'mTWS è il PLC corrente
    Private mTWS As TWS
    ''' <summary>
    ''' Path of the INI file whose "Generale" section is compared against the PLC's options.
    ''' </summary>
    Private mFile As String

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' On a modal form, setting DialogResult closes it, and the caller receives Yes rather than
        ' OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
    End Sub

    ''' <summary>
    ''' Procedure di inizializzazione
    ''' </summary>
    Public Sub Init(ByVal plc As TWS, ByVal [file] As String)
        ' The configured culture is used for the full "F" date/time format of all four date
        ' labels.
        Dim aCulture As Globalization.CultureInfo = Config.GetCultureInfo

        'plc corrente
        mTWS = plc
        'file
        mFile = file

        Dim mIni As New Landador.Configurazione.INI
        mIni.File = mFile
        mIni.LoadFile()

        mIni.Sezione = "Generale"

        With Me
            .lblNome.Text = mTWS.Opzioni.NomeProgetto
            ' A missing key shows an empty label, through the String.Empty default.
            .lblNomeZ.Text = mIni.LeggiChiave("NomeProgetto", String.Empty)

            .lblAutore.Text = mTWS.Opzioni.AutoreProgetto
            .lblAutoreZ.Text = mIni.LeggiChiave("AutoreProgetto", String.Empty)

            .lblDataCreazione.Text = mTWS.Opzioni.DataCreazione.ToString("F", aCulture)
            Try
                ' A missing key yields an empty string, which Date.Parse rejects, so the catch
                ' shows "???". The INI date must be written in invariant-culture form to parse.
                Dim mData As Date = Date.Parse(mIni.LeggiChiave("DataCreazione", String.Empty), Globalization.DateTimeFormatInfo.InvariantInfo)
                .lblDataCreazioneZ.Text = mData.ToString("F", aCulture)
            Catch ex As Exception
                .lblDataCreazioneZ.Text = "???"
            End Try

            .lblDataUltimaModifica.Text = mTWS.Opzioni.DataUltimaModifica.ToString("F", aCulture)
            Try
                Dim mData As Date = Date.Parse(mIni.LeggiChiave("DataUltimaModifica", String.Empty), Globalization.DateTimeFormatInfo.InvariantInfo)
                .lblDataUltimaModificaZ.Text = mData.ToString("F", aCulture)
            Catch ex As Exception
                .lblDataUltimaModificaZ.Text = "???"
            End Try

            ' This is the running application's version, not a value from the PLC's options.
            .lblVersione.Text = Landador.Configurazione.App.Versione
            .lblVersioneZ.Text = mIni.LeggiChiave("Versione", String.Empty)
        End With

    End Sub

End Class

' Shows a modal dialog with an exception report (timestamp, application name, version, OS details
' and the full exception text) and lets the user copy it or upload it over FTP. The constructor
' builds the report once into mErrorText, which both the copy and send handlers reuse. Sending
' writes the report to a temp file, logs in, uploads it, then logs out and deletes the file.
Imports Landador.Utils
Imports System.Windows.Forms

Public Class frmInviaException

#Region "Costanti alla compilazione"
  Const mRemoteHost As String = "upload.example"
  Const mRemoteUser As String = "anonymous"
  Const mRemotePassword As String = "<FTP_PASSWORD>"
  Const mRemotePath As String = "/"
#End Region

  Private mErrorText As String = String.Empty
  ''' <summary>
  ''' Captured when the form is constructed, so the report shows the time of the error dialog, not
  ''' the time of sending.
  ''' </summary>
  Private mIstante As Date = Now
  Private mVersione As String = String.Empty

  ''' <summary>
  ''' Creates the dialog, blocks until the user closes it, then disposes it.
  ''' </summary>
  Public Shared Sub GetFormInviaException(ByVal e As Exception)

    Dim InviaException As New frmInviaException(e)
    InviaException.ShowDialog()
    InviaException.Dispose()
  End Sub

  Public Sub New(ByVal e As System.Exception)
    ' chiamata richiesta da Progettazione Windows Form.
    InitializeComponent()

    ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent

    If Landador.Configurazione.App.Build > 0 Then
      mVersione = " (Beta " & Landador.Configurazione.App.Build & ")"
    End If


    ' With build 3 this gives the formatted version followed by " (Beta 3)"; with build 0 it is
    ' the formatted version alone.
    mVersione = Landador.Configurazione.App.VersioneFormattata & mVersione

    mErrorText = "Data/Ora:          " & vbTab & mIstante.ToLongDateString & " " & mIstante.ToLongTimeString & vbNewLine & _
                 "Applicazione:      " & vbTab & Landador.Configurazione.App.Nome & vbNewLine & _
                 "Versione:          " & vbTab & mVersione & vbNewLine & _
                 "Sistema Operativo: " & vbTab & Environment.OSVersion.VersionString & vbNewLine & _
                 "Piattaforma:       " & vbTab & Environment.OSVersion.Platform.ToString & vbNewLine & _
                 "Testo dell'errore: " & vbTab & vbNewLine & vbNewLine & _
                 e.ToString
    txtError.Text = mErrorText
  End Sub

  Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Me.Icon = Res.CommonRes.IconZNET
  End Sub

  Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCopy.Click
    My.Computer.Clipboard.SetText(mErrorText, TextDataFormat.UnicodeText)
  End Sub

  Private WithEvents mFTP As Landador.FTP.ClientFTP


  Private Sub btnSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSend.Click
    ' Both buttons stay disabled until cleanup ends, so a second click cannot start another upload
    ' meanwhile.
    btnSend.Enabled = False
    btnCopy.Enabled = False

    mFTP = New Landador.FTP.ClientFTP(Me, mRemoteHost, mRemoteUser, mRemotePassword)

    'Scrive in un file temp l'info dell'errore e lo invia col nome file che identifica data-ora-versione dell'applicazione

    Dim FullFileName As String = Now.ToString("yyyy-MM-dd HH-mm-ss-fff") & " " & Landador.Configurazione.App.Nome & " " & mVersione & ".txt"
    ' The millisecond timestamp keeps separate reports from sharing a name.
    FullFileName = IO.Path.GetTempPath & FullFileName

    FileUtils.WriteToFile(mErrorText, FullFileName)

    Try
      With mFTP
        .Login()
        .ChangeDirectory("/")
        .UploadFile(FullFileName)
        MsgBox(ZNET.TestiNs.TestiLoc.Common.InviaExceptionOK) '"Invio effettuato con successo!"
      End With
    Catch ex As Exception
      MsgBox(ZNET.TestiNs.TestiLoc.Common.InviaExceptionNonOK) '"Impossibile effettuare l'invio dell'errore in questo momento. Prova più tardi!"
    Finally
      ' Runs whether or not the upload succeeded; clearing mFTP makes the next click create a
      ' fresh client.
      mFTP.Logout()
      mFTP = Nothing
    End Try

    ' elimina il file temporaneo
    System.IO.File.Delete(FullFileName)

    btnSend.Enabled = True
    btnCopy.Enabled = True
  End Sub

  ''' <summary>
  ''' Log events from the FTP client are ignored.
  ''' </summary>
  Private Sub mFTP_Log(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs) Handles mFTP.Log

  End Sub

  Private Sub btnChiudi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChiudi.Click
    Me.Close()
  End Sub

End Class

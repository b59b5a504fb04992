Imports System.Net.Mail
Imports Landador.Mail
Imports Landador.Configurazione
Imports Landador.Extensions
Imports Dratefen

Namespace ZNET.Finestre
''' <summary>
''' Form su cui mostrare le informazioni di un'eccezione sollevata dal programma
''' </summary>
Partial Public Class frmInviaException
    Private mErrorText As String = String.Empty
    ''' <summary>
    ''' This is set when the form is created, so it approximates the time of the exception.
    ''' </summary>
    Private mIstante As Date = Now        'orario dell'eccezione
    Private mVersione As String = String.Empty
    '---------------------------
    'dati mail
    '---------------------------
    Private mMailTo As String = "support@helpdesk.example"             'indirizzo a cui inviare la mail
    Private mMailFrom As String = "device@helpdesk.example"       'mittente
    Private mHost As String = "smtp.helpdesk.example"                  'server SMTP
    Private mPort As Integer = 587                              'porta del server SMTP
    Private mSslType As SslMode = SslMode.Tls                  'tipo di connessione SSL
    Private mUser As String = "SMTP_USER"                             'utenza per connessione
    Private mPassword As String = "SMTP_PASSWORD"                         'password per connessione
    Private WithEvents mMailer As New MimeMailer               'oggetto per inviare le mail

    ''' <summary>
    ''' Metodo costruttore della classe
    ''' </summary>
    ''' <param name="e">eccezione sottoposta all'utente in fase di creazione del form</param>
    ''' <param name="mailTo">indirizzo e-mail destinatario della segnalazione di errore (se non fornito, si usa quello predefinito)</param>
    Public Sub New(ByVal e As Exception, ByVal mailTo As String)

        MyBase.New()

        'destinatario della mail
        If mailTo.IsNotEmptyOrWhiteSpace Then
            mMailTo = mailTo
        End If
        '------------------------
        'INIZIALIZZAZIONE FORM
        '------------------------

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' A Build of 0 adds no beta tag. Version "4.2" with Build 7 gives "4.2 (Beta 7)".
        If App.Build > 0 Then
            mVersione = " (Beta " & App.Build & ")"
        End If
        mVersione = App.VersioneFormattata & mVersione
        mErrorText = Testi.TestiCommon.DataOra & ": " & ControlChars.Tab & mIstante.ToLongDateString() & " " & mIstante.ToLongTimeString() & ControlChars.NewLine & _
        Testi.TestiCommon.Applicazione & ": " & ControlChars.Tab & App.Nome & ControlChars.NewLine & _
        Landador.Testi.TestiComuni.Versione & ":     " & ControlChars.Tab & mVersione & ControlChars.NewLine & _
        "O.S.:         " & ControlChars.Tab & Environment.OSVersion.VersionString & ControlChars.NewLine & _
        Landador.Testi.TestiComuni.Errore & ":       " & ControlChars.Tab & ControlChars.NewLine & ControlChars.NewLine & e.ToString

        txtError.Text = mErrorText
        ' The button caption shows the recipient so the user can see where the report goes.
        btnSend.Text &= ControlChars.NewLine & mMailTo

    End Sub

    ''' <summary>
    ''' Verifica se l'invio del progetto è attivo in base alla dimensione della cartella associata (inferiore a 10 MB)
    ''' </summary>
    Private Function isProjectOk() As Boolean
        ' With no open project, there is nothing to zip, so the project button stays disabled.
        If (Progetto Is Nothing) Then
            Return False
        End If

        Try
            ' The limit is 10485760 bytes (10 × 1024 × 1024). Files in the project folder and
            ' in all its subfolders are summed, as the zip includes them all.
            Return getDirectorySize(IO.Path.GetDirectoryName(Progetto.DR.File)) < 10485760
        Catch ex As Exception
            ' Any I/O failure here, such as a missing folder or denied access, disables the
            ' project button instead of raising a second error inside the error dialog.
            Return False
        End Try
    End Function

    Private Shared Function getDirectorySize(ByVal p As String) As Long
        Dim imageSize As Long
        For Each fName As String In IO.Directory.GetFiles(p, "*.*", IO.SearchOption.AllDirectories)
            Dim impFileName As IO.FileInfo
            impFileName = New IO.FileInfo(fName)
            imageSize += impFileName.Length
        Next
        Return imageSize
    End Function

    Public Shared Sub GetFormInviaException(ByVal e As Exception, ByVal mailTo As String)
        Using f As New frmInviaException(e, mailTo)
            f.ShowDialog()
        End Using
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = Res.CommonRes.IconZNET
        btnSendProject.Enabled = isProjectOk()
    End Sub

    ''' <summary>
    ''' Copio il testo dell'errore negli appunti
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        ' UnicodeText keeps non-ASCII characters in the report intact.
        My.Computer.Clipboard.SetText(mErrorText, TextDataFormat.UnicodeText)
    End Sub

    ''' <summary>
    ''' Spedisce la e-mail al supporto tecnico con le informazioni sull'errore
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSend.Click
        ' All three buttons stay disabled for the rest of the dialog, so only one send can be in
        ' progress and the report is sent at most once.
        btnSend.Enabled = False
        btnSendProject.Enabled = False
        btnCopy.Enabled = False
        sendEmail(mErrorText, False)
    End Sub

    Private Sub btnSendProject_Click(sender As Object, e As EventArgs) Handles btnSendProject.Click
        btnSend.Enabled = False
        btnSendProject.Enabled = False
        btnCopy.Enabled = False
        sendEmail(mErrorText, True)
    End Sub

    Private Function getZippedFileName() As String

        Try
            Dim prj = Progetto.DR
            Dim zipName = prj.NomeFile & ".zip"
            Dim folderName = IO.Path.GetDirectoryName(prj.File)

            ' The zip goes to the temp folder under the project file name, for example "Impianto"
            ' gives "<temp>\Impianto.zip".
            Dim zipPath = IO.Path.GetTempPath() & zipName
            If (IO.File.Exists(zipPath)) Then IO.File.Delete(zipPath)
            Using zipStream = New IO.FileStream(zipPath, IO.FileMode.Create)
                Dim zipFile As New C1.C1Zip.C1ZipFile(zipStream, True) With {.CompressionLevel = C1.C1Zip.CompressionLevelEnum.BestCompression}
                Try
                    zipFile.Entries.AddFolder(folderName, "*.*", True)
                Finally
                    zipFile.Close()
                End Try
            End Using
            Return zipPath
        Catch ex As Exception
            ' An empty result makes sendEmail send the report without an attachment.
            Return String.Empty
        End Try

    End Function
    ''' <summary>
    ''' Funzione che invierà una mail non sincrona allo staff tecnico informandolo sull'errore ed i suoi dettagli.
    ''' </summary>
    Private Sub sendEmail(ByVal body As String, ByVal projectFile As Boolean)

        Dim subject As String = Testi.TestiCommon.Eccezione & ": {0} - {1}".FormatWith("Z-NET4 Data Recorder", mVersione)

        Dim zippedFile As String = String.Empty

        Dim mail As New MimeMailMessage
        With mail
            .From = New MimeMailAddress(mMailFrom)
            .To.Add(New MimeMailAddress(mMailTo))
            .Subject = subject
            .Body = body
            If projectFile Then
                zippedFile = getZippedFileName()
                If zippedFile.IsNotEmptyOrWhiteSpace Then
                    Dim attachment = New MimeAttachment(zippedFile)
                    .Attachments.Add(attachment)
                End If
            End If
        End With
        With mMailer
            .Host = mHost
            .Port = mPort
            .User = mUser
            .Password = mPassword
            .SslType = mSslType
            .AuthenticationMode = Landador.Mail.AuthenticationType.None
            ' The call returns at once. The result is reported, and the temporary zip removed, in
            ' mMailer_SendCompleted.
            .SendMailAsync(mail)
        End With

    End Sub

    ''' <summary>
    ''' Callback di invio e-mail
    ''' </summary>
    Private Sub mMailer_SendCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles mMailer.SendCompleted
        Dim msgSent As String = String.Empty
        If e.Cancelled OrElse e.Error IsNot Nothing Then
            msgSent = Testi.TestiCommon.EmailNonInviata
            If e.Error IsNot Nothing Then
                msgSent &= ControlChars.NewLine & Landador.Testi.TestiComuni.Errore & ": {0}".FormatWith(e.Error.Message)
            End If
            MessageBox.Show(msgSent, "Z-NET4 Data Recorder", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            'Notifico che la mail è stata spedita
            msgSent = Testi.TestiCommon.EmailInviata
            MessageBox.Show(msgSent, "Z-NET4 Data Recorder", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        ' This rebuilds the same temporary path used in getZippedFileName, so both must keep the
        ' same naming. The zip is removed whatever the send outcome.
        If Progetto IsNot Nothing Then
            Dim zipName As String = Progetto.DR.NomeFile & ".zip"
            Dim zipPath As String = IO.Path.GetTempPath() + zipName
            If IO.File.Exists(zipPath) Then
                ' Failure to delete is ignored so that closing the result message never raises a
                ' new error.
                Try
                    IO.File.Delete(zipPath)
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
       Me.Close()
    End Sub

End Class
End Namespace

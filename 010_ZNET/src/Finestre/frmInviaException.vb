Imports Landador.Win32
Imports Landador.Configurazione
Imports Landador.Testi.TestiComuni
Imports Dratefen.Testi
Imports Dratefen.Testi.TestiCommon
Imports Landador.Mail
Imports Landador.Extensions
Imports System.Windows.Forms

Namespace Finestre
''' <summary>
''' Form di invio dell'email di segnalazione eccezioni non gestite.
''' </summary>
Public Class frmInviaException

#Region " Field "

    Private mErrorText As String = String.Empty
    ''' <summary>
    ''' Taken when the form is created, so the report carries the time the dialog opened, not the
    ''' time it was sent.
    ''' </summary>
    Private mIstante As DateTime = Now
    Private mVersione As String = String.Empty

    Private mMailTo As String = "supporto@assistenza.example"
    Private mMailFrom As String = "mobile@assistenza.example"
    Private mHost As String = "smtp.office365.com"
    Private mPort As Integer = 587
    Private mSslType As SslMode = SslMode.Implicit
    Private mUser As String = "mobile@assistenza.example"
    Private mPassword As String = "<SMTP_PASSWORD>"

    Private WithEvents mMailer As New MimeMailer()

#End Region

#Region " Property "

#End Region

#Region " Costruttore "

    ''' <summary>
    ''' Costruttore del form di invio segnalazione eccezione.
    ''' </summary>
    ''' <param name="e">eccezione da segnalare.</param>
    Public Sub New(e As Exception)
        MyBase.New()
        'This call is required by the windows form designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        mVersione = Impostazioni.GetZnetDratefenVersion()
        '
        mErrorText = (DataOra & ": " & vbTab & _
        mIstante.ToLongDateString & " " & mIstante.ToLongTimeString & vbCrLf & _
        Applicazione & ": " & vbTab & _
        App.Nome & vbCrLf & _
        Versione & ":     " & vbTab & _
        mVersione & vbCrLf & _
        "O.S.:         " & vbTab & _
         System.Environment.OSVersion.VersionString & vbCrLf & _
         Errore & ":       " & vbTab & vbCrLf & vbCrLf & e.ToString)

        ' The text box is read-only, so the text shown is always the same text that is copied and
        ' mailed.
        txtError.Text = mErrorText

    End Sub

#End Region

#Region " Overridable "

#End Region

#Region " Metodi "

    ''' <summary>
    ''' Verifica se la dimensione del progetto corrente è minore di 10 MB
    ''' </summary>
    ''' <returns>True se la dimensione è minore di 10 MB, False altrimenti</returns>
    Private Function isProjectOk() As Boolean
        Dim isProjOk As Boolean

        ' With no current project there is nothing to attach, so the project button stays
        ' disabled.
        If PlcTWS Is Nothing Then
            isProjOk = False
        Else

            ' Any failure while reading the folder disables the project button instead of raising
            ' an exception from the Load handler.
            Try
                Dim ds As Long
                ds = getDirectorySize(PlcTWS.CartellaProgetto)
                ' 10485760 is 10 × 1024 × 1024 bytes; a folder of exactly that size is refused.
                isProjOk = (ds < 10485760)

            Catch ex As Exception
                isProjOk = False
            End Try
        End If

        Return isProjOk

    End Function

    ''' <summary>
    ''' Restituisce la dimensione in byte della cartella specificata.
    ''' </summary>
    ''' <param name="p">cartella.</param>
    ''' <returns>dimensione in byte.</returns>
    Private Shared Function getDirectorySize(p As String) As Long

        Dim size As Long
        ' Files in p and in all its subfolders are summed.
        For Each ff As String In System.IO.Directory.GetFiles(p, "*.*", System.IO.SearchOption.AllDirectories)
            Dim fi = New System.IO.FileInfo(ff)
            size += fi.Length
        Next

        Return size

    End Function

    ''' <summary>
    ''' Crea una nuova istanza del form.
    ''' </summary>
    ''' <param name="e">eccezione da segnalare.</param>
    Public Shared Sub GetFormInviaException(e As Exception)

        Using f As New frmInviaException(e)
            f.ShowDialog()
        End Using

    End Sub

    ''' <summary>
    ''' Gestione del caricamento del form.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = Res.CommonRes.IconZNET

        ' Evaluated once at load; later changes to the folder size are not seen.
        btnSendProject.Enabled = isProjectOk()

    End Sub

    ''' <summary>
    ''' Copia il contenuto del campo di testo dell'eccezione sotto forma testuale 
    ''' negli appunti.
    ''' </summary>
    ''' <param name="sender">oggetto generatore dell'evento.</param>
    ''' <param name="e">argomenti dell'evento.</param>
    Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopy.Click

        My.Computer.Clipboard.SetText(mErrorText, TextDataFormat.UnicodeText)

    End Sub

    ''' <summary>
    ''' Invia l'email di segnalazione.
    ''' </summary>
    ''' <param name="sender">oggetto generatore dell'evento.</param>
    ''' <param name="e">argomenti dell'evento.</param>
    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSend.Click

        ' These buttons are not re-enabled anywhere, so each dialog sends at most one report.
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

    ''' <summary>
    ''' Fa uno ZIP del progetto e restituisce il nome del file.
    ''' </summary>
    Private Function getZippedFileName() As String
        Dim zipFileName As String
        Try
            Dim projFileName As String = PlcTWS.NomeProgetto & ".zip"
            Dim projFolder As String = PlcTWS.CartellaProgetto
            ' GetTempPath ends with a separator, so plain concatenation is enough.
            ' mMailer_SendCompleted rebuilds this same path to delete the file, so both places
            ' must stay in step.
            zipFileName = System.IO.Path.GetTempPath & projFileName

            If System.IO.File.Exists(zipFileName) Then
                System.IO.File.Delete(zipFileName)
            End If

            Using fs As New System.IO.FileStream(zipFileName, IO.FileMode.Create)

                Dim zip = New C1.C1Zip.C1ZipFile(fs, True)
                ' set compression level to best compression
                zip.CompressionLevel = C1.C1Zip.CompressionLevelEnum.BestCompression

                ' add all files in project folder, sub folders included
                zip.Entries.AddFolder(projFolder, "*.*", True)

                ' close file
                zip.Close()
                ' The archive is closed before its stream, so it can finish writing to the stream.
                fs.Close()
                fs.Dispose()
            End Using

            Return zipFileName
        Catch ex As Exception
            ' An empty name tells sendEmail to send the report without an attachment.
            Return String.Empty
        End Try
    End Function


    ''' <summary>
    ''' Invia il messaggio email di segnalazione eccezione.
    ''' </summary>
    ''' <param name="body">corpo del messaggio.</param>
    Private Sub sendEmail(body As String, projectFile As Boolean)

        ' FormatWith applies only to the literal, so the Eccezione text is prefixed to the already
        ' formatted product and version part.
        Dim subject As String = TestiCommon.Eccezione & ": {0} - {1}".FormatWith("Z-NET4", mVersione)

        Dim attachFileName As String = String.Empty

        'Preparazione dell'email
        Dim msg As New MimeMailMessage()

        With msg

            .From = New MimeMailAddress(mMailFrom)
            .To.Add(New MimeMailAddress(mMailTo))
            .Subject = subject
            .Body = body

            If projectFile Then
                attachFileName = getZippedFileName()
                ' If zipping failed, the mail still goes out with the error text alone.
                If attachFileName.IsNotEmptyOrWhiteSpace Then
                    Dim att As New MimeAttachment(attachFileName)
                    .Attachments.Add(att)
                End If
            End If

        End With

        'Invio dell'email
        With mMailer

            .Host = mHost
            .Port = mPort
            .User = mUser
            .Password = mPassword
            .SslType = mSslType
            .AuthenticationMode = AuthenticationType.Base64
            ' The send is asynchronous, so this returns at once; the result is handled in
            ' mMailer_SendCompleted.
            .SendMailAsync(msg)
        End With

    End Sub

    ''' <summary>
    ''' Gestione della segnalazione di esito invio della posta.
    ''' </summary>
    ''' <param name="sender">oggetto emettitore.</param>
    ''' <param name="e">argomenti dell'evento.</param>
    Private Sub mMailer_SendCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles mMailer.SendCompleted

        Dim msg As String

        If e.Cancelled OrElse e.Error IsNot Nothing Then
            msg = TestiCommon.EmailNonInviata
            If e.Error IsNot Nothing Then
                msg &= vbCrLf & Errore & ": {0}".FormatWith(e.Error.Message)
            End If
            MessageBox.Show(msg, "Z-NET4", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            msg = TestiCommon.EmailInviata
            MessageBox.Show(msg, "Z-NET4", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


        ' The temporary zip is deleted whatever the outcome. Delete errors are ignored because the
        ' file is only a leftover in the temp folder.
        If PlcTWS IsNot Nothing Then
            Dim projFileName As String = PlcTWS.NomeProgetto & ".zip"
            Dim zipFileName = System.IO.Path.GetTempPath & projFileName
            If (System.IO.File.Exists(zipFileName)) Then
                Try
                    System.IO.File.Delete(zipFileName)
                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Chiusura form.
    ''' </summary>
    ''' <param name="sender">oggetto generatore dell'evento.</param>
    ''' <param name="e">argomenti dell'evento.</param>
    Private Sub btnChiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChiudi.Click

        Close()

    End Sub

#End Region

End Class
End Namespace

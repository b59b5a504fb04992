Imports System.ComponentModel
Imports System.Net
Imports System.Net.Mail

Namespace Mail

    ''' <summary>
    ''' Cifratura della connessione SMTP. Tls e Implicit usano entrambe STARTTLS, l'unica che
    ''' System.Net.Mail offre: la porta 465 con TLS implicito non è supportata.
    ''' </summary>
    Public Enum SslMode
        ''' <summary>
        ''' Tls and Implicit behave the same: any mode other than None only sets EnableSsl in
        ''' SendMailAsync.
        ''' </summary>
        None
        Tls
        Implicit
    End Enum

    ''' <summary>
    ''' None: nessuna autenticazione. Base64: AUTH LOGIN con User e Password.
    ''' </summary>
    Public Enum AuthenticationType
        None
        Base64
    End Enum

    Public Class MimeMailAddress
        Inherits MailAddress

        Public Sub New(ByVal address As String)
            MyBase.New(address)
        End Sub
    End Class

    ''' <summary>
    ''' Allegato letto da file.
    ''' </summary>
    Public Class MimeAttachment
        Inherits Attachment

        Public Sub New(ByVal fileName As String)
            MyBase.New(fileName)
        End Sub
    End Class

    Public Class MimeMailMessage
        Inherits MailMessage
    End Class

    ''' <summary>
    ''' Invia messaggi per SMTP. SendMailAsync ritorna subito; l'esito arriva con SendCompleted sul
    ''' thread che ha chiamato (il thread del form). Un invio fallito arriva con Cancelled = True ed
    ''' Error valorizzato.
    ''' </summary>
    Public Class MimeMailer
        Inherits Component

#Region " Campi "

        Private mHost As String = String.Empty
        ''' <summary>
        ''' Defaults to port 25 with no encryption and no authentication until the properties are
        ''' set.
        ''' </summary>
        Private mPort As Integer = 25
        Private mUser As String = String.Empty
        Private mPassword As String = String.Empty
        Private mSslType As SslMode = SslMode.None
        Private mAuthenticationMode As AuthenticationType = AuthenticationType.None

#End Region

#Region " Eventi "

        ''' <summary>
        ''' Raised both when the asynchronous send completes and when SendAsync throws immediately,
        ''' so every call to SendMailAsync leads to an event.
        ''' </summary>
        Public Event SendCompleted As AsyncCompletedEventHandler

#End Region

#Region " Proprietà "

        Public Property Host() As String
            Get
                Return mHost
            End Get
            Set(ByVal value As String)
                mHost = value
            End Set
        End Property

        Public Property Port() As Integer
            Get
                Return mPort
            End Get
            Set(ByVal value As Integer)
                mPort = value
            End Set
        End Property

        Public Property User() As String
            Get
                Return mUser
            End Get
            Set(ByVal value As String)
                mUser = value
            End Set
        End Property

        Public Property Password() As String
            Get
                Return mPassword
            End Get
            Set(ByVal value As String)
                mPassword = value
            End Set
        End Property

        Public Property SslType() As SslMode
            Get
                Return mSslType
            End Get
            Set(ByVal value As SslMode)
                mSslType = value
            End Set
        End Property

        Public Property AuthenticationMode() As AuthenticationType
            Get
                Return mAuthenticationMode
            End Get
            Set(ByVal value As AuthenticationType)
                mAuthenticationMode = value
            End Set
        End Property

#End Region

#Region " Invio "

        Public Sub SendMailAsync(ByVal message As MimeMailMessage)
            ' Builds a new SmtpClient for each call, so sends do not share a client, and each
            ' client is disposed by its own completion path.
            Dim client As New SmtpClient(mHost, mPort)
            ' The only step that depends on SslType: None sends in clear, and both other modes
            ' request STARTTLS.
            client.EnableSsl = (mSslType <> SslMode.None)
            client.DeliveryMethod = SmtpDeliveryMethod.Network
            ' Default Windows credentials are never used. With AuthenticationType.None no
            ' credentials are set at all.
            client.UseDefaultCredentials = False
            If mAuthenticationMode = AuthenticationType.Base64 Then
                client.Credentials = New NetworkCredential(mUser, mPassword)
            End If
            ' The lambda captures this call's client and message and disposes both once the send
            ' finishes. The caller must not reuse the message, or its attachments, after
            ' SendMailAsync.
            AddHandler client.SendCompleted, Sub(sender As Object, e As AsyncCompletedEventArgs)
                                                 client.Dispose()
                                                 message.Dispose()
                                                 ' Callers read a failure from Cancelled.
                                                 RaiseEvent SendCompleted(Me, New AsyncCompletedEventArgs(e.Error, e.Cancelled OrElse e.Error IsNot Nothing, e.UserState))
                                             End Sub
            Try
                ' The user state is Nothing, so e.UserState in SendCompleted is always Nothing.
                client.SendAsync(message, Nothing)
            Catch ex As Exception
                ' Exceptions thrown synchronously, for example for an empty host, are reported
                ' through the same event with Cancelled True. On this path only the client is
                ' disposed, and the message stays with the caller.
                client.Dispose()
                RaiseEvent SendCompleted(Me, New AsyncCompletedEventArgs(ex, True, Nothing))
            End Try
        End Sub

#End Region

    End Class

End Namespace

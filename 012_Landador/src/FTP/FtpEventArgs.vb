Namespace FTP

    ''' <summary>
    ''' Comando FTP concluso, riportato da ClientFTP.CommandCompleted. Più nomi hanno lo stesso valore
    ''' perché le finestre dei vari periodi chiamano lo stesso comando in modi diversi (ad esempio
    ''' ChangeDirectory, CWD e CambiaCartella).
    ''' </summary>
    Public Enum ComandiFTP
        Login
        Logout
        ChangeDirectory
        ParentDirectory
        CreateDirectory
        RemoveDirectory
        DeleteFile
        DownloadFile
        UploadFile
        GetList
        ''' <summary>
        ''' Logout concluso, col nome su cui Download avanzato chiude la finestra di stato.
        ''' </summary>
        Delete = Logout
        EseguiLogout = Logout
        CWD = ChangeDirectory
        CambiaCartella = ChangeDirectory
        ChangeDirectoryCompleted = ChangeDirectory
        CartellaParent = ParentDirectory
        CreateCartella = CreateDirectory
        CreateDirectoryCompleted = CreateDirectory
        RemoveCartella = RemoveDirectory
        DeleteFileCompleted = DeleteFile
        RetrieveFile = DownloadFile
        RetrieveFileCompleted = DownloadFile
        StoreFileCompleted = UploadFile
        GetListCompleted = GetList
        ''' <summary>
        ''' Trasferimento dati in ingresso/uscita: ClientFTP non li segnala come comandi.
        ''' </summary>
        DownloadFileDataIn = 100
        DownloadFileDataOut = 101
    End Enum

    Public Class CommandCompletedEventArgs
        Inherits EventArgs

        Private ReadOnly mCommand As ComandiFTP

        Public Sub New(ByVal command As ComandiFTP)
            mCommand = command
        End Sub

        Public ReadOnly Property Command() As ComandiFTP
            Get
                Return mCommand
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Elenco della cartella corrente letto da BeginGetList.
    ''' </summary>
    Public Class GetListCompletedEventArgs
        Inherits EventArgs

        Private ReadOnly mFileInfo As FileInfoFTP()

        Public Sub New(ByVal fileInfo As FileInfoFTP())
            mFileInfo = fileInfo
        End Sub

        Public ReadOnly Property FileInfo() As FileInfoFTP()
            Get
                Return mFileInfo
            End Get
        End Property
    End Class

    Public Class GetFileSizeCompletedEventArgs
        Inherits EventArgs

        Private ReadOnly mSize As Long

        Public Sub New(ByVal size As Long)
            mSize = size
        End Sub

        Public ReadOnly Property Size() As Long
            Get
                Return mSize
            End Get
        End Property
    End Class

    Public Delegate Sub CommandCompletedEventHandler(ByVal sender As Object, ByVal e As CommandCompletedEventArgs)
    Public Delegate Sub GetListCompletedEventHandler(ByVal sender As Object, ByVal e As GetListCompletedEventArgs)
    Public Delegate Sub GetFileSizeCompletedEventHandler(ByVal sender As Object, ByVal e As GetFileSizeCompletedEventArgs)

End Namespace

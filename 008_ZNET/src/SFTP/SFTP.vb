Namespace SFTP
    Public Enum ComandiSFTP
        Login
        Logout
        ChangeDirectory
        RemoveDirectory
        CreateDirectory
        RenameFile
        DeleteFile
        UploadFile
        DownloadFile
        ParentDirectory
        ''' <summary>
        ''' Logout finished, under the name Download avanzato closes its status window on.
        ''' </summary>
        Delete = Logout
    End Enum

    ''' <summary>
    ''' Same name and signature as ZNET.CommandCompletedEventHandler, but a distinct delegate type;
    ''' the two are not interchangeable.
    ''' </summary>
    Public Delegate Sub CommandCompletedEventHandler(sender As Object, e As CommandCompletedEventArgs)
    Public Delegate Sub GetListCompletedEventHandler(sender As Object, e As GetListCompletedEventArgs)

    Public Delegate Sub GetFileSizeCompletedEventHandler(sender As Object, e As GetFileSizeCompletedEventArgs)

End Namespace

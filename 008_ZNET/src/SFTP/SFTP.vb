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
        ''' Deletion of a whole selection, handled by the file windows. ClientSFTP itself reports
        ''' DeleteFile or RemoveDirectory for each item and never raises this value.
        ''' </summary>
        Delete
    End Enum

    ''' <summary>
    ''' Same name and signature as ZNET.CommandCompletedEventHandler, but a distinct delegate type;
    ''' the two are not interchangeable.
    ''' </summary>
    Public Delegate Sub CommandCompletedEventHandler(sender As Object, e As CommandCompletedEventArgs)
    Public Delegate Sub GetListCompletedEventHandler(sender As Object, e As GetListCompletedEventArgs)

    Public Delegate Sub GetFileSizeCompletedEventHandler(sender As Object, e As GetFileSizeCompletedEventArgs)

End Namespace

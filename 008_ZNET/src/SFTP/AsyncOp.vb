' Holds the event argument classes for SFTP operations. Each one takes its result in the
' constructor and exposes it read-only: a file listing, a file size, or the command that finished.
Namespace SFTP

  Public Class GetListCompletedEventArgs
    Inherits EventArgs

    Private mFiles As List(Of Renci.SshNet.Sftp.SftpFile)

    Public Sub New(files As List(Of Renci.SshNet.Sftp.SftpFile))
      mFiles = files
    End Sub

    Public ReadOnly Property Files() As List(Of Renci.SshNet.Sftp.SftpFile)
      Get
        Return mFiles
      End Get
    End Property
  End Class

  Public Class GetFileSizeCompletedEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' A Long is used so that file sizes above 2 GB fit.
    ''' </summary>
    Private mSize As Long
    Public Sub New(size As Long)
      mSize = size
    End Sub

    Public ReadOnly Property Size As Long
      Get
        Return mSize
      End Get
    End Property
  End Class

  Public Class CommandCompletedEventArgs
    Inherits EventArgs

    Private mCmd As ComandiSFTP
    Public Sub New(cmd As ComandiSFTP)
      mCmd = cmd
    End Sub

    Public ReadOnly Property Command() As ComandiSFTP
      Get
        Return mCmd
      End Get
    End Property
  End Class

End Namespace

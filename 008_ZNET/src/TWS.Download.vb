''' <summary>
''' The download state of the older version: which configuration files the project holds
''' (StatoDownload, read from its version file on open) and which the device held before a send
''' (OldStatoDownload), as the older main window reads and compares them.
''' </summary>
Partial Public Class TWS

#Region " Stato download "

    Public Property StatoDownload As DownloadState = New DownloadState

    Public Property OldStatoDownload As DownloadState = New DownloadState

#End Region

End Class

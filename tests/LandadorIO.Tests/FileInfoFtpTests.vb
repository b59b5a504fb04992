Imports Landador.FTP
Imports Xunit

''' <summary>
''' Parses FTP LIST replies, in both the Unix and the DOS layout, into FileInfoFTP entries.
''' </summary>
Public Class FileInfoFtpTests

    <Fact>
    Public Sub ParseList_UnixListing()
        Dim testo As String = String.Join(vbCrLf, {
            "total 12",
            "drwxr-xr-x    2 root     root         4096 Mar 10  2021 conf",
            "-rw-r--r--    1 1000     1000       123456 Jan  5 09:07 mb.conf",
            "lrwxrwxrwx    1 root     root           11 Feb  2  2020 data -> /mnt/sd/log",
            "-rw-r--r--    1 ftp      nome con spazi.txt",
            "-rw-r--r--    1 owner  55 Dec 31  2019 file con spazi.txt",
            "drwxr-xr-x    2 root     root         4096 Mar 10  2021 .",
            "drwxr-xr-x    2 root     root         4096 Mar 10  2021 .."})
        Dim lista As FileInfoFTP() = FileInfoFTP.ParseList(testo)
        ' Only four entries remain. The "total" line, the line with no size or date, and the "."
        ' and ".." entries are dropped. Names with spaces stay whole, and a link's name stops
        ' before " -> ".
        Assert.Equal({"conf", "mb.conf", "data", "file con spazi.txt"}, lista.Select(Function(f) f.Name).ToArray())

        Assert.True(lista(0).IsDirectory)
        ' A year in place of a time gives midnight of that date.
        Assert.Equal(New Date(2021, 3, 10), lista(0).LastWriteTime)

        Assert.False(lista(1).IsDirectory)
        Assert.Equal(123456L, lista(1).Size)
        ' A time in place of a year leaves the year to the parser, and the next check requires a
        ' date no later than tomorrow.
        Assert.Equal(New Date(lista(1).LastWriteTime.Year, 1, 5, 9, 7, 0), lista(1).LastWriteTime)
        Assert.True(lista(1).LastWriteTime <= Now.AddDays(1))

        Assert.True(lista(2).IsLink)
        Assert.Equal("/mnt/sd/log", lista(2).Link)
        ' The line with a single owner column and no group still yields size 55.
        Assert.Equal(55L, lista(3).Size)
    End Sub

    <Fact>
    Public Sub ParseList_DosListing()
        Dim lista As FileInfoFTP() = FileInfoFTP.ParseList(
            "03-10-21  02:15PM       <DIR>          log" & vbCrLf &
            "12-31-2019  08:05AM               1024 TWS.INI" & vbCrLf)
        Assert.Equal(2, lista.Length)
        Assert.True(lista(0).IsDirectory)
        ' DOS dates read month-day-year, with either two or four year digits, and 02:15PM becomes
        ' 14:15.
        Assert.Equal(New Date(2021, 3, 10, 14, 15, 0), lista(0).LastWriteTime)
        Assert.Equal("TWS.INI", lista(1).Name)
        Assert.Equal(1024L, lista(1).Size)
        Assert.Equal(New Date(2019, 12, 31, 8, 5, 0), lista(1).LastWriteTime)
    End Sub
End Class

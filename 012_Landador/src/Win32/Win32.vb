Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Win32

    ''' <summary>Tipo di unità (come GetDriveType di Windows).</summary>
    Public Enum DriveType
        Unknown = 0
        NoRootDirectory = 1
        Removable = 2
        Fixed = 3
        Remote = 4
        CDRom = 5
        RamDisk = 6
    End Enum

    ''' <summary>Informazioni sul volume di un'unità.</summary>
    Public Structure VolumeInfo
        Public volumeName As String
        Public serialNumber As UInteger
        Public maxComponentLength As UInteger
        Public fileSystemFlags As UInteger
        Public fileSystemName As String
    End Structure

    ''' <summary>Informazioni della shell su un file o un'unità (SHFILEINFO).</summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)>
    Public Structure ShellFileInfo
        Public hIcon As IntPtr
        Public iIcon As Integer
        Public dwAttributes As UInteger
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)>
        Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)>
        Public szTypeName As String
    End Structure

    ''' <summary>
    ''' Funzioni del kernel. Su sistemi diversi da Windows le informazioni sulle unità vengono
    ''' da System.IO.DriveInfo, senza numero di serie del volume.
    ''' </summary>
    Public NotInheritable Class Kernel32

        Private Sub New()
        End Sub

        Private Shared ReadOnly Property IsWindows() As Boolean
            Get
                Return Environment.OSVersion.Platform = PlatformID.Win32NT
            End Get
        End Property

        <DllImport("kernel32.dll", CharSet:=CharSet.Unicode, EntryPoint:="GetDriveTypeW")>
        Private Shared Function nativeGetDriveType(ByVal root As String) As Integer
        End Function

        <DllImport("kernel32.dll", CharSet:=CharSet.Unicode, EntryPoint:="GetVolumeInformationW")>
        Private Shared Function nativeGetVolumeInformation(ByVal root As String, ByVal volumeName As StringBuilder, ByVal volumeNameSize As Integer,
                                                           ByRef serialNumber As UInteger, ByRef maxComponentLength As UInteger, ByRef flags As UInteger,
                                                           ByVal fileSystemName As StringBuilder, ByVal fileSystemNameSize As Integer) As Boolean
        End Function

        ''' <summary>Tipo dell'unità con la radice indicata (per esempio "C:\").</summary>
        Public Shared Function GetDriveType(ByVal root As String) As DriveType
            If IsWindows Then Return CType(nativeGetDriveType(root), DriveType)
            Try
                Dim di As New DriveInfo(root)
                If Not di.IsReady AndAlso Not Directory.Exists(root) Then Return DriveType.NoRootDirectory
                Return CType(CInt(di.DriveType), DriveType)
            Catch ex As ArgumentException
                Return DriveType.Unknown
            End Try
        End Function

        ''' <summary>
        ''' Nome, numero di serie e file system del volume. Fuori da Windows il numero di serie
        ''' non è disponibile e vale 0.
        ''' </summary>
        Public Shared Function GetDriveVolumeInfo(ByVal root As String) As VolumeInfo
            Dim vi As New VolumeInfo
            If IsWindows Then
                Dim nome As New StringBuilder(261), fs As New StringBuilder(261)
                If nativeGetVolumeInformation(root, nome, nome.Capacity, vi.serialNumber, vi.maxComponentLength, vi.fileSystemFlags, fs, fs.Capacity) Then
                    vi.volumeName = nome.ToString()
                    vi.fileSystemName = fs.ToString()
                End If
            Else
                Try
                    Dim di As New DriveInfo(root)
                    vi.volumeName = di.VolumeLabel
                    vi.fileSystemName = di.DriveFormat
                Catch ex As Exception
                    vi.volumeName = String.Empty
                    vi.fileSystemName = String.Empty
                End Try
            End If
            Return vi
        End Function

    End Class

    ''' <summary>
    ''' Funzioni della shell per gli identificatori di elementi (PIDL) restituiti dalla finestra
    ''' di scelta delle cartelle.
    ''' </summary>
    Public NotInheritable Class Shell32

        Private Sub New()
        End Sub

        <DllImport("shell32.dll", CharSet:=CharSet.Unicode, EntryPoint:="SHGetPathFromIDListW")>
        Private Shared Function nativeSHGetPathFromIDList(ByVal pidl As IntPtr, ByVal path As StringBuilder) As Boolean
        End Function


        ''' <summary>Percorso del file system dell'elemento; False se l'elemento non ne ha uno.</summary>
        Public Shared Function SHGetPathFromIDList(ByVal pidl As IntPtr, ByVal path As StringBuilder) As Boolean
            If pidl = IntPtr.Zero OrElse Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return False
            Return nativeSHGetPathFromIDList(pidl, path)
        End Function

        ''' <summary>Libera un PIDL allocato dalla shell.</summary>
        Public Shared Sub SHFreeMalloc(ByVal pidl As IntPtr)
            If pidl = IntPtr.Zero Then Return
            Marshal.FreeCoTaskMem(pidl)
        End Sub

    End Class

End Namespace

Imports System.IO

Namespace Controlli

    ''' <summary>
    ''' Voce del file system vista dalla famiglia Exp* (ExpCombo, ExpList, ExpBrowser): il Desktop e
    ''' Risorse del computer (voci virtuali), le unità, le cartelle e i file. Lavora su System.IO,
    ''' quindi anche fuori da Windows (dove le unità sono i punti di montaggio).
    ''' </summary>
    ''' <remarks>
    ''' La gerarchia è: Desktop → Risorse del computer → unità → cartelle. Il Desktop contiene anche
    ''' le sottocartelle della cartella Desktop dell'utente, se esiste.
    ''' </remarks>
    Public Class CShItem

#Region " Tipi "

        Private Enum TipoVoce
            Desktop
            MyComputer
            Unita
            Cartella
            File
        End Enum

#End Region

#Region " Campi "

        Private Shared ReadOnly mDesktop As New CShItem(TipoVoce.Desktop, String.Empty, Nothing)
        Private Shared ReadOnly mMyComputer As New CShItem(TipoVoce.MyComputer, String.Empty, Nothing)

        Private ReadOnly mTipo As TipoVoce
        Private ReadOnly mPath As String
        Private ReadOnly mDrive As DriveInfo

#End Region

#Region " Costruttori "

        Private Sub New(ByVal tipo As TipoVoce, ByVal path As String, ByVal drive As DriveInfo)
            mTipo = tipo
            mPath = path
            mDrive = drive
        End Sub

        ''' <summary>
        ''' Voce del file o della cartella path (una radice di unità diventa la voce dell'unità).
        ''' </summary>
        Public Shared Function FromPath(ByVal path As String) As CShItem
            If String.IsNullOrEmpty(path) Then Return Nothing
            Dim completo As String = IO.Path.GetFullPath(path)
            For Each d As DriveInfo In unita()
                If String.Equals(d.RootDirectory.FullName.TrimEnd(IO.Path.DirectorySeparatorChar), completo.TrimEnd(IO.Path.DirectorySeparatorChar), StringComparison.OrdinalIgnoreCase) Then
                    Return New CShItem(TipoVoce.Unita, d.RootDirectory.FullName, d)
                End If
            Next
            If Directory.Exists(completo) Then Return New CShItem(TipoVoce.Cartella, completo.TrimEnd(IO.Path.DirectorySeparatorChar), Nothing)
            If File.Exists(completo) Then Return New CShItem(TipoVoce.File, completo, Nothing)
            Return Nothing
        End Function

        ''' <summary>
        ''' Il Desktop, radice della gerarchia.
        ''' </summary>
        Public Shared Function GetDeskTop() As CShItem
            Return mDesktop
        End Function

        ''' <summary>
        ''' Risorse del computer: contiene le unità.
        ''' </summary>
        Public Shared Function GetMyComputer() As CShItem
            Return mMyComputer
        End Function

#End Region

#Region " Proprietà "

        ''' <summary>
        ''' Percorso nel file system; per Risorse del computer è vuoto, per il Desktop è la cartella
        ''' Desktop dell'utente (o la sua cartella personale se non esiste).
        ''' </summary>
        Public ReadOnly Property Path() As String
            Get
                If mTipo = TipoVoce.Desktop Then Return cartellaDesktop()
                Return mPath
            End Get
        End Property

        Public ReadOnly Property DisplayName() As String
            Get
                Select Case mTipo
                    Case TipoVoce.Desktop
                        Return "Desktop"
                    Case TipoVoce.MyComputer
                        Return "Risorse del computer"
                    Case TipoVoce.Unita
                        Dim etichetta As String = String.Empty
                        Try
                            If mDrive.IsReady Then etichetta = mDrive.VolumeLabel
                        Catch ex As IOException
                        End Try
                        If String.IsNullOrEmpty(etichetta) OrElse etichetta = mDrive.Name Then Return mDrive.Name
                        Return etichetta & " (" & mDrive.Name & ")"
                    Case Else
                        Return IO.Path.GetFileName(mPath)
                End Select
            End Get
        End Property

        Public ReadOnly Property IsFolder() As Boolean
            Get
                Return mTipo <> TipoVoce.File
            End Get
        End Property

        ''' <summary>
        ''' True per le voci con un percorso reale (unità, cartelle, file).
        ''' </summary>
        Public ReadOnly Property IsFileSystem() As Boolean
            Get
                Return mTipo = TipoVoce.Unita OrElse mTipo = TipoVoce.Cartella OrElse mTipo = TipoVoce.File
            End Get
        End Property

        Public ReadOnly Property IsDrive() As Boolean
            Get
                Return mTipo = TipoVoce.Unita
            End Get
        End Property

        ''' <summary>
        ''' Collegamento: file .lnk o collegamento simbolico.
        ''' </summary>
        Public ReadOnly Property IsLink() As Boolean
            Get
                If Not IsFileSystem OrElse mTipo = TipoVoce.Unita Then Return False
                If mTipo = TipoVoce.File AndAlso IO.Path.GetExtension(mPath).Equals(".lnk", StringComparison.OrdinalIgnoreCase) Then Return True
                Return (attributi() And FileAttributes.ReparsePoint) = FileAttributes.ReparsePoint
            End Get
        End Property

        Public ReadOnly Property IsHidden() As Boolean
            Get
                If Not IsFileSystem OrElse mTipo = TipoVoce.Unita Then Return False
                Return (attributi() And FileAttributes.Hidden) = FileAttributes.Hidden OrElse IO.Path.GetFileName(mPath).StartsWith(".")
            End Get
        End Property

        Public ReadOnly Property IsSystem() As Boolean
            Get
                If Not IsFileSystem OrElse mTipo = TipoVoce.Unita Then Return False
                Return (attributi() And FileAttributes.System) = FileAttributes.System
            End Get
        End Property

        ''' <summary>
        ''' Condivisione di rete pubblicata da questo PC: non rilevabile da System.IO, sempre False.
        ''' </summary>
        Public ReadOnly Property IsShared() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Voce di una raccolta SharePoint: non esiste nel file system, sempre False.
        ''' </summary>
        Public ReadOnly Property IsSharePoint() As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' La voce è un'unità rimovibile (o sta su una).
        ''' </summary>
        Public ReadOnly Property IsRemovable() As Boolean
            Get
                Dim d As DriveInfo = unitaDellaVoce()
                Return d IsNot Nothing AndAlso (d.DriveType = DriveType.Removable OrElse d.DriveType = DriveType.CDRom)
            End Get
        End Property

        ''' <summary>
        ''' La voce è un'unità di rete (o sta su una).
        ''' </summary>
        Public ReadOnly Property IsNetworkDrive() As Boolean
            Get
                Dim d As DriveInfo = unitaDellaVoce()
                Return d IsNot Nothing AndAlso d.DriveType = DriveType.Network
            End Get
        End Property

        ''' <summary>
        ''' Dimensione in byte (0 per le cartelle).
        ''' </summary>
        Public ReadOnly Property Length() As Long
            Get
                If mTipo <> TipoVoce.File Then Return 0
                Try
                    Return New FileInfo(mPath).Length
                Catch ex As IOException
                    Return 0
                End Try
            End Get
        End Property

        Public ReadOnly Property LastWriteTime() As Date
            Get
                If Not IsFileSystem OrElse mTipo = TipoVoce.Unita Then Return Date.MinValue
                Return If(IsFolder, Directory.GetLastWriteTime(mPath), File.GetLastWriteTime(mPath))
            End Get
        End Property

        Public ReadOnly Property CreationTime() As Date
            Get
                If Not IsFileSystem OrElse mTipo = TipoVoce.Unita Then Return Date.MinValue
                Return If(IsFolder, Directory.GetCreationTime(mPath), File.GetCreationTime(mPath))
            End Get
        End Property

        ''' <summary>
        ''' Descrizione del tipo: "Cartella", "Unità", "File TXT"...
        ''' </summary>
        Public ReadOnly Property TypeName() As String
            Get
                Select Case mTipo
                    Case TipoVoce.File
                        Dim est As String = IO.Path.GetExtension(mPath).TrimStart("."c).ToUpperInvariant()
                        Return If(est.Length = 0, "File", "File " & est)
                    Case TipoVoce.Unita
                        Return "Unità"
                    Case TipoVoce.Cartella
                        Return "Cartella"
                    Case Else
                        Return "Cartella di sistema"
                End Select
            End Get
        End Property

        ''' <summary>
        ''' Cartella che contiene la voce: Risorse del computer per un'unità, il Desktop per Risorse
        ''' del computer, Nothing per il Desktop.
        ''' </summary>
        Public ReadOnly Property Parent() As CShItem
            Get
                Select Case mTipo
                    Case TipoVoce.Desktop
                        Return Nothing
                    Case TipoVoce.MyComputer
                        Return mDesktop
                    Case TipoVoce.Unita
                        Return mMyComputer
                    Case Else
                        Dim cartella As String = IO.Path.GetDirectoryName(mPath)
                        If String.IsNullOrEmpty(cartella) Then Return mMyComputer
                        Return FromPath(cartella)
                End Select
            End Get
        End Property

#End Region

#Region " Contenuto "

        ''' <summary>
        ''' Sottocartelle (per il Desktop: Risorse del computer e le cartelle del Desktop).
        ''' </summary>
        Public Function GetDirectories(ByVal includiNascosti As Boolean) As List(Of CShItem)
            Dim lista As New List(Of CShItem)
            Select Case mTipo
                Case TipoVoce.Desktop
                    lista.Add(mMyComputer)
                    Dim d As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                    If Not String.IsNullOrEmpty(d) AndAlso Directory.Exists(d) Then aggiungiCartelle(lista, d, includiNascosti)
                Case TipoVoce.MyComputer
                    For Each u As DriveInfo In unita()
                        lista.Add(New CShItem(TipoVoce.Unita, u.RootDirectory.FullName, u))
                    Next
                Case TipoVoce.Unita, TipoVoce.Cartella
                    aggiungiCartelle(lista, mPath, includiNascosti)
            End Select
            Return lista
        End Function

        ''' <summary>
        ''' File contenuti (vuoto per le voci virtuali e per i file).
        ''' </summary>
        Public Function GetFiles() As List(Of CShItem)
            Return GetFiles(True)
        End Function

        Public Function GetFiles(ByVal includiNascosti As Boolean) As List(Of CShItem)
            Dim lista As New List(Of CShItem)
            Dim cartella As String = Nothing
            If mTipo = TipoVoce.Unita OrElse mTipo = TipoVoce.Cartella Then cartella = mPath
            If mTipo = TipoVoce.Desktop Then cartella = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            If String.IsNullOrEmpty(cartella) OrElse Not Directory.Exists(cartella) Then Return lista
            Try
                For Each f As String In Directory.GetFiles(cartella)
                    Dim voce As New CShItem(TipoVoce.File, f, Nothing)
                    If includiNascosti OrElse Not voce.IsHidden Then lista.Add(voce)
                Next
            Catch ex As Exception When TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is IOException
                ' An unreadable folder shows as empty.
            End Try
            Return lista
        End Function

        Private Shared Sub aggiungiCartelle(ByVal lista As List(Of CShItem), ByVal cartella As String, ByVal includiNascosti As Boolean)
            Try
                For Each d As String In Directory.GetDirectories(cartella)
                    Dim voce As New CShItem(TipoVoce.Cartella, d, Nothing)
                    If includiNascosti OrElse Not voce.IsHidden Then lista.Add(voce)
                Next
            Catch ex As Exception When TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is IOException
            End Try
        End Sub

#End Region

#Region " Utilità "

        Private Function attributi() As FileAttributes
            Try
                Return File.GetAttributes(mPath)
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                Return 0
            End Try
        End Function

        Private Function unitaDellaVoce() As DriveInfo
            If mTipo = TipoVoce.Unita Then Return mDrive
            If Not IsFileSystem Then Return Nothing
            ' The drive whose root is the longest prefix of the path (mount points on Linux).
            Dim migliore As DriveInfo = Nothing
            For Each d As DriveInfo In unita()
                Dim radice As String = d.RootDirectory.FullName
                If mPath.StartsWith(radice, StringComparison.OrdinalIgnoreCase) AndAlso (migliore Is Nothing OrElse radice.Length > migliore.RootDirectory.FullName.Length) Then migliore = d
            Next
            Return migliore
        End Function

        ''' <summary>
        ''' Unità utilizzabili: dischi fissi, rimovibili, di rete e CD (niente file system virtuali
        ''' come /proc).
        ''' </summary>
        Private Shared Function unita() As List(Of DriveInfo)
            Dim lista As New List(Of DriveInfo)
            For Each d As DriveInfo In DriveInfo.GetDrives()
                Select Case d.DriveType
                    Case DriveType.Fixed, DriveType.Removable, DriveType.Network, DriveType.CDRom
                        lista.Add(d)
                End Select
            Next
            Return lista
        End Function

        Private Shared Function cartellaDesktop() As String
            Dim d As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            If String.IsNullOrEmpty(d) OrElse Not Directory.Exists(d) Then d = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
            Return d
        End Function

        ''' <summary>
        ''' Due voci sono uguali se indicano la stessa cosa.
        ''' </summary>
        Public Overrides Function Equals(ByVal obj As Object) As Boolean
            Dim altra As CShItem = TryCast(obj, CShItem)
            If altra Is Nothing Then Return False
            Return altra.mTipo = mTipo AndAlso String.Equals(altra.mPath, mPath, StringComparison.Ordinal)
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return mTipo.GetHashCode() Xor If(mPath, String.Empty).GetHashCode()
        End Function

        Public Overrides Function ToString() As String
            Return DisplayName
        End Function

        ''' <summary>
        ''' Ordine di Esplora risorse: prima le cartelle, poi i file per tipo e per nome.
        ''' </summary>
        Public Shared Function Compare(ByVal x As CShItem, ByVal y As CShItem) As Integer
            If x.IsFolder <> y.IsFolder Then Return If(x.IsFolder, -1, 1)
            Dim c As Integer = String.Compare(x.TypeName, y.TypeName, StringComparison.CurrentCultureIgnoreCase)
            If c <> 0 AndAlso Not x.IsFolder Then Return c
            Return String.Compare(x.DisplayName, y.DisplayName, StringComparison.CurrentCultureIgnoreCase)
        End Function

#End Region

    End Class

    ''' <summary>
    ''' Albero delle cartelle: qui serve solo l'elenco delle cartelle di partenza.
    ''' </summary>
    Public NotInheritable Class ExpTree

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Cartella di partenza di ExpCombo/ExpBrowser.
        ''' </summary>
        Public Enum StartDir
            None = -1
            Desktop = 0
            Personal = 5
            MyComputer = 17
        End Enum

        ''' <summary>
        ''' Voce corrispondente a una cartella di partenza (None = Desktop).
        ''' </summary>
        Friend Shared Function Voce(ByVal dir As StartDir) As CShItem
            Select Case dir
                Case StartDir.MyComputer
                    Return CShItem.GetMyComputer()
                Case StartDir.Personal
                    Return If(CShItem.FromPath(Environment.GetFolderPath(Environment.SpecialFolder.Personal)), CShItem.GetDeskTop())
                Case Else
                    Return CShItem.GetDeskTop()
            End Select
        End Function

    End Class

End Namespace

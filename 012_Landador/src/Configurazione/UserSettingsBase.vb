Imports System.IO
Imports System.Text
Imports System.Xml.Serialization

Namespace Configurazione

    ''' <summary>
    ''' Base delle classi di impostazioni salvate in XML con XmlSerializer: i campi e le
    ''' proprietà pubbliche della classe derivata sono salvati, quelli marcati XmlIgnore no.
    ''' La classe derivata deve avere un costruttore senza parametri (oltre a New(file)).
    ''' </summary>
    Public MustInherit Class UserSettingsBase

#Region "Campi"
        Private mFile As String = String.Empty
        Private mBackupFile As Boolean
#End Region

#Region "Costruttori"
        Protected Sub New()
        End Sub

        Protected Sub New(ByVal file As String)
            mFile = file
        End Sub

        ''' <summary>backupFile: valore iniziale di BackupFile.</summary>
        Protected Sub New(ByVal backupFile As Boolean)
            mBackupFile = backupFile
        End Sub

        Protected Sub New(ByVal file As String, ByVal backupFile As Boolean)
            mFile = file
            mBackupFile = backupFile
        End Sub
#End Region

#Region "Proprietà"
        ''' <summary>File da cui le impostazioni sono state lette e in cui Save le scrive.</summary>
        <XmlIgnore()>
        Public Property File() As String
            Get
                Return mFile
            End Get
            Set(ByVal value As String)
                mFile = value
            End Set
        End Property

        ''' <summary>
        ''' Se True, Save copia il file esistente in file.bak prima di riscriverlo.
        ''' </summary>
        <XmlIgnore()>
        Public Property BackupFile() As Boolean
            Get
                Return mBackupFile
            End Get
            Set(ByVal value As Boolean)
                mBackupFile = value
            End Set
        End Property

        ''' <summary>Il testo XML delle impostazioni correnti (come è scritto da Save).</summary>
        <XmlIgnore()>
        Public ReadOnly Property Contents() As String
            Get
                Return New UTF8Encoding(False).GetString(serializza())
            End Get
        End Property

        ''' <summary>Le impostazioni in XML, codificate UTF-8 come dichiara l'intestazione.</summary>
        Private Function serializza() As Byte()
            Using ms As New MemoryStream()
                Dim impostazioni As New Xml.XmlWriterSettings With {.Encoding = New UTF8Encoding(False), .Indent = True}
                Using w As Xml.XmlWriter = Xml.XmlWriter.Create(ms, impostazioni)
                    Dim xs As New XmlSerializer(Me.GetType())
                    xs.Serialize(w, Me)
                End Using
                Return ms.ToArray()
            End Using
        End Function
#End Region

#Region "Salvataggio"
        ''' <summary>Scrive le impostazioni nel file indicato da File.</summary>
        Public Sub Save()
            Save(mFile)
        End Sub

        ''' <summary>Scrive le impostazioni nel file indicato, che diventa il nuovo File.</summary>
        Public Sub Save(ByVal file As String)
            If String.IsNullOrEmpty(file) Then file = percorsoDefault(Me.GetType())
            Dim cartella As String = Path.GetDirectoryName(Path.GetFullPath(file))
            If Not Directory.Exists(cartella) Then Directory.CreateDirectory(cartella)
            If mBackupFile AndAlso IO.File.Exists(file) Then IO.File.Copy(file, file & ".bak", True)
            ' File è già quello nuovo mentre le proprietà sono lette (es. le cartelle che ne derivano).
            mFile = file
            ' Scritto prima in memoria: un errore di serializzazione non tronca il file esistente.
            Dim xml() As Byte = serializza()
            IO.File.WriteAllBytes(file, xml)
        End Sub
#End Region

#Region "Lettura"
        ''' <summary>
        ''' Legge le impostazioni da un file. Un file che manca dà FileNotFoundException, un file
        ''' non valido InvalidOperationException: il chiamante decide se usare i valori di default.
        ''' </summary>
        Public Shared Function Restore(Of T As UserSettingsBase)(ByVal file As String) As T
            If Not IO.File.Exists(file) Then Throw New FileNotFoundException(file, file)
            Dim r As T
            Using fs As New FileStream(file, FileMode.Open, FileAccess.Read, FileShare.Read)
                r = Restore(Of T)(fs)
            End Using
            r.File = file
            Return r
        End Function

        ''' <summary>Legge le impostazioni da uno stream XML.</summary>
        Public Shared Function Restore(Of T As UserSettingsBase)(ByVal stream As Stream) As T
            If stream Is Nothing Then Throw New ArgumentNullException(NameOf(stream))
            Return DirectCast(New XmlSerializer(GetType(T)).Deserialize(stream), T)
        End Function

        ''' <summary>
        ''' Legge le impostazioni dal file di default: NomeClasse.xml nella cartella dei dati
        ''' utente dell'applicazione.
        ''' </summary>
        Public Shared Function Restore(Of T As UserSettingsBase)() As T
            Return Restore(Of T)(percorsoDefault(GetType(T)))
        End Function

        Private Shared Function percorsoDefault(ByVal tipo As Type) As String
            Return Path.Combine(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), App.Assembly), tipo.Name & ".xml")
        End Function
#End Region

    End Class

End Namespace

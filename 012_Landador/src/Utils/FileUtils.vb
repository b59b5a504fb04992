Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Utils

    ''' <summary>
    ''' Lettura e scrittura di file di testo e copia di cartelle.
    ''' </summary>
    Public Module FileUtils

        ''' <summary>
        ''' Scrive il testo nel file (UTF-8). Con sovrascrivi = True il file è sostituito,
        ''' altrimenti il testo è aggiunto in fondo. La cartella è creata se manca.
        ''' </summary>
        Public Sub WriteToFile(ByVal text As String, ByVal file As String, Optional ByVal sovrascrivi As Boolean = False)
            WriteToFile(text, file, New UTF8Encoding(False), sovrascrivi)
        End Sub

        ''' <summary>Come WriteToFile, con la codifica indicata.</summary>
        Public Sub WriteToFile(ByVal text As String, ByVal file As String, ByVal encoding As Encoding, ByVal sovrascrivi As Boolean)
            Dim cartella As String = Path.GetDirectoryName(Path.GetFullPath(file))
            If Not Directory.Exists(cartella) Then Directory.CreateDirectory(cartella)
            If sovrascrivi Then
                IO.File.WriteAllText(file, text, encoding)
            Else
                IO.File.AppendAllText(file, text, encoding)
            End If
        End Sub

        ''' <summary>Tutto il testo del file (codifica riconosciuta dal BOM, altrimenti UTF-8).</summary>
        Public Function ReadFromFile(ByVal file As String) As String
            Return IO.File.ReadAllText(file)
        End Function

        ''' <summary>
        ''' Copia la cartella sorgente, con sottocartelle e file, nella cartella destinazione
        ''' (creata se manca); i file esistenti sono sovrascritti.
        ''' </summary>
        Public Sub DeepCopy(ByVal sorgente As String, ByVal destinazione As String)
            Directory.CreateDirectory(destinazione)
            For Each f As String In Directory.GetFiles(sorgente)
                IO.File.Copy(f, Path.Combine(destinazione, Path.GetFileName(f)), True)
            Next
            For Each d As String In Directory.GetDirectories(sorgente)
                DeepCopy(d, Path.Combine(destinazione, Path.GetFileName(d)))
            Next
        End Sub

        <DllImport("kernel32.dll", CharSet:=CharSet.Unicode, EntryPoint:="GetShortPathNameW")>
        Private Function GetShortPathName(ByVal longPath As String, ByVal shortPath As StringBuilder, ByVal bufferSize As Integer) As Integer
        End Function

        ''' <summary>
        ''' Nome breve (8.3) del percorso su Windows; altrove, o se il sistema non lo fornisce,
        ''' il percorso stesso.
        ''' </summary>
        Public Function GetShortFileName(ByVal percorso As String) As String
            If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return percorso
            Dim sb As New StringBuilder(1024)
            Dim n As Integer = GetShortPathName(percorso, sb, sb.Capacity)
            If n <= 0 OrElse n > sb.Capacity Then Return percorso
            Return sb.ToString()
        End Function

    End Module

End Namespace

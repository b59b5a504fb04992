Imports System.Globalization
Imports System.IO
Imports System.Text

Namespace Configurazione

    ''' <summary>
    ''' File di configurazione nel formato INI: sezioni [Nome] e righe chiave=valore.
    ''' Il contenuto è tenuto in memoria: LoadFile lo legge dal file, ScriviChiave lo modifica
    ''' e SaveFile lo riscrive. Sezioni e chiavi non distinguono maiuscole e minuscole;
    ''' commenti (; o #) e righe non riconosciute sono conservati così come sono.
    ''' </summary>
    Public Class INI

#Region "Tipi interni"
        ''' <summary>Una riga di una sezione: chiave e valore, o testo libero se Chiave è Nothing.</summary>
        Private NotInheritable Class Riga
            Public Chiave As String
            Public Valore As String
            Public Testo As String
        End Class

        ''' <summary>Una sezione con le sue righe, in ordine, e l'indice delle chiavi.</summary>
        Private NotInheritable Class SezioneIni
            Public Nome As String
            Public ReadOnly Righe As New List(Of Riga)
            Public ReadOnly Indice As New Dictionary(Of String, Riga)(StringComparer.OrdinalIgnoreCase)
        End Class
#End Region

#Region "Campi"
        Private mFile As String = String.Empty
        Private mSezione As String = String.Empty
        ''' <summary>Righe che precedono la prima sezione (sezione senza nome).</summary>
        Private mSezioni As New List(Of SezioneIni)
        Private mIndiceSezioni As New Dictionary(Of String, SezioneIni)(StringComparer.OrdinalIgnoreCase)
#End Region

#Region "Costruttori"
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Associa il file senza leggerlo: il contenuto si carica con LoadFile.
        ''' </summary>
        Public Sub New(ByVal file As String)
            mFile = file
        End Sub
#End Region

#Region "Proprietà"
        ''' <summary>Percorso del file letto da LoadFile e scritto da SaveFile.</summary>
        Public Property File() As String
            Get
                Return mFile
            End Get
            Set(ByVal value As String)
                mFile = value
            End Set
        End Property

        ''' <summary>Sezione corrente, usata da LeggiChiave e ScriviChiave.</summary>
        Public Property Sezione() As String
            Get
                Return mSezione
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = String.Empty
                mSezione = value
            End Set
        End Property

        ''' <summary>
        ''' Tutto il testo del file INI. Assegnarlo sostituisce il contenuto in memoria.
        ''' </summary>
        Public Property Contents() As String
            Get
                Dim sb As New StringBuilder()
                For Each s As SezioneIni In mSezioni
                    If s.Nome.Length > 0 Then sb.Append("[").Append(s.Nome).Append("]").Append(ControlChars.CrLf)
                    For Each r As Riga In s.Righe
                        If r.Chiave Is Nothing Then
                            sb.Append(r.Testo)
                        Else
                            sb.Append(r.Chiave).Append("=").Append(r.Valore)
                        End If
                        sb.Append(ControlChars.CrLf)
                    Next
                Next
                Return sb.ToString()
            End Get
            Set(ByVal value As String)
                analizza(value)
            End Set
        End Property
#End Region

#Region "File"
        ''' <summary>
        ''' Legge il file indicato da File. Un file che non esiste dà un contenuto vuoto.
        ''' </summary>
        Public Sub LoadFile()
            If mFile.Length > 0 AndAlso IO.File.Exists(mFile) Then
                analizza(IO.File.ReadAllText(mFile, Encoding.Default))
            Else
                analizza(String.Empty)
            End If
        End Sub

        Public Sub LoadFile(ByVal file As String)
            mFile = file
            LoadFile()
        End Sub

        ''' <summary>
        ''' Scrive il contenuto nel file indicato da File, creando la cartella se manca.
        ''' </summary>
        Public Sub SaveFile()
            Dim cartella As String = Path.GetDirectoryName(Path.GetFullPath(mFile))
            If Not Directory.Exists(cartella) Then Directory.CreateDirectory(cartella)
            IO.File.WriteAllText(mFile, Me.Contents, Encoding.Default)
        End Sub

        Public Sub SaveFile(ByVal file As String)
            mFile = file
            SaveFile()
        End Sub
#End Region

#Region "Lettura"
        ''' <summary>
        ''' Legge la chiave dalla sezione corrente, convertita nel tipo del default: se la chiave
        ''' manca, o il suo valore non si converte in quel tipo, restituisce il default.
        ''' Boolean accetta True/False o un numero (0 = False); un'enumerazione il nome o il numero;
        ''' i numeri sono letti con la cultura corrente o con quella invariante.
        ''' </summary>
        Public Function LeggiChiave(Of T)(ByVal chiave As String, ByVal [default] As T) As T
            Dim v As String = valore(chiave)
            If v Is Nothing Then Return [default]
            Dim r As Object = Nothing
            If converti(v, GetType(T), r) Then Return DirectCast(r, T)
            Return [default]
        End Function

        ''' <summary>Converte il testo di una chiave nel tipo indicato; False se non si può.</summary>
        Private Shared Function converti(ByVal v As String, ByVal tipo As Type, ByRef r As Object) As Boolean
            Dim t As String = v.Trim()
            Dim base As Type = If(Nullable.GetUnderlyingType(tipo), tipo)
            If base Is GetType(String) OrElse base Is GetType(Object) Then
                r = v
                Return True
            End If
            If base.IsEnum Then
                Try
                    r = [Enum].Parse(base, t, True)
                    Return True
                Catch ex As ArgumentException
                    Return False
                End Try
            End If
            If base Is GetType(Boolean) Then
                Dim b As Boolean
                If Boolean.TryParse(t, b) Then
                    r = b
                    Return True
                End If
            End If
            If base Is GetType(Date) Then
                Dim d As Date
                If Date.TryParse(t, CultureInfo.CurrentCulture, DateTimeStyles.None, d) OrElse
                   Date.TryParse(t, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then
                    r = d
                    Return True
                End If
                Return False
            End If
            Dim n As Double
            If Not (Double.TryParse(t, NumberStyles.Float, CultureInfo.CurrentCulture, n) OrElse
                    Double.TryParse(t, NumberStyles.Float, CultureInfo.InvariantCulture, n)) Then
                Return False
            End If
            Try
                If base Is GetType(Boolean) Then
                    r = (n <> 0)
                ElseIf base Is GetType(Long) Then
                    ' Letto direttamente per non perdere cifre nel passaggio da Double.
                    Dim l As Long
                    If Long.TryParse(t, NumberStyles.Integer, CultureInfo.InvariantCulture, l) Then r = l Else r = CLng(n)
                Else
                    r = Convert.ChangeType(n, base, CultureInfo.InvariantCulture)
                End If
                Return True
            Catch ex As OverflowException
                Return False
            Catch ex As InvalidCastException
                Return False
            End Try
        End Function
#End Region

#Region "Scrittura e cancellazione"
        ''' <summary>
        ''' Scrive la chiave nella sezione corrente (in memoria), creando sezione e chiave se mancano.
        ''' </summary>
        Public Sub ScriviChiave(ByVal chiave As String, ByVal valore As Object)
            Dim s As SezioneIni = trovaSezione(mSezione, True)
            Dim r As Riga = Nothing
            Dim v As String = testo(valore)
            If s.Indice.TryGetValue(chiave, r) Then
                r.Valore = v
            Else
                r = New Riga With {.Chiave = chiave, .Valore = v}
                s.Righe.Add(r)
                s.Indice(chiave) = r
            End If
        End Sub

        ''' <summary>Toglie una sezione con tutte le sue chiavi.</summary>
        Public Sub CancellaSezione(ByVal sezione As String)
            Dim s As SezioneIni = trovaSezione(sezione, False)
            If s Is Nothing Then Return
            mSezioni.Remove(s)
            mIndiceSezioni.Remove(sezione)
        End Sub

        ''' <summary>Toglie una chiave da una sezione.</summary>
        Public Sub CancellaChiave(ByVal sezione As String, ByVal chiave As String)
            Dim s As SezioneIni = trovaSezione(sezione, False)
            If s Is Nothing Then Return
            Dim r As Riga = Nothing
            If s.Indice.TryGetValue(chiave, r) Then
                s.Righe.Remove(r)
                s.Indice.Remove(chiave)
            End If
        End Sub

        ''' <summary>Svuota tutto il contenuto.</summary>
        Public Sub CancellaTutto()
            analizza(String.Empty)
        End Sub
#End Region

#Region "Funzioni private"
        Private Function valore(ByVal chiave As String) As String
            Dim s As SezioneIni = trovaSezione(mSezione, False)
            If s Is Nothing Then Return Nothing
            Dim r As Riga = Nothing
            If s.Indice.TryGetValue(chiave, r) Then Return r.Valore
            Return Nothing
        End Function

        ''' <summary>
        ''' Testo di un valore: le enumerazioni sono scritte col loro numero, così si rileggono
        ''' sia come numero sia con [Enum].Parse.
        ''' </summary>
        Private Shared Function testo(ByVal valore As Object) As String
            If valore Is Nothing Then Return String.Empty
            If TypeOf valore Is [Enum] Then Return Convert.ToInt64(valore).ToString(CultureInfo.InvariantCulture)
            Return Convert.ToString(valore, CultureInfo.CurrentCulture)
        End Function

        Private Function trovaSezione(ByVal nome As String, ByVal crea As Boolean) As SezioneIni
            If nome Is Nothing Then nome = String.Empty
            Dim s As SezioneIni = Nothing
            If mIndiceSezioni.TryGetValue(nome, s) Then Return s
            If Not crea Then Return Nothing
            s = New SezioneIni With {.Nome = nome}
            mSezioni.Add(s)
            mIndiceSezioni(nome) = s
            Return s
        End Function

        Private Sub analizza(ByVal contenuto As String)
            mSezioni = New List(Of SezioneIni)
            mIndiceSezioni = New Dictionary(Of String, SezioneIni)(StringComparer.OrdinalIgnoreCase)
            Dim corrente As SezioneIni = Nothing
            If String.IsNullOrEmpty(contenuto) Then Return
            For Each linea As String In contenuto.Split(New String() {ControlChars.CrLf, ControlChars.Lf, ControlChars.Cr}, StringSplitOptions.None)
                Dim t As String = linea.Trim()
                If t.StartsWith("[") AndAlso t.EndsWith("]") Then
                    corrente = trovaSezione(t.Substring(1, t.Length - 2).Trim(), True)
                    Continue For
                End If
                If corrente Is Nothing Then corrente = trovaSezione(String.Empty, True)
                Dim p As Integer = linea.IndexOf("="c)
                If p > 0 AndAlso Not t.StartsWith(";") AndAlso Not t.StartsWith("#") Then
                    Dim k As String = linea.Substring(0, p).Trim()
                    Dim r As New Riga With {.Chiave = k, .Valore = linea.Substring(p + 1).Trim()}
                    ' Una chiave ripetuta: vale la prima, come per i file INI di Windows.
                    If Not corrente.Indice.ContainsKey(k) Then corrente.Indice(k) = r
                    corrente.Righe.Add(r)
                ElseIf t.Length > 0 Then
                    corrente.Righe.Add(New Riga With {.Testo = linea})
                End If
            Next
        End Sub
#End Region

    End Class

End Namespace

Imports System.Globalization
Imports System.Runtime.CompilerServices

Namespace Extensions

    ''' <summary>
    ''' Metodi di estensione per le stringhe.
    ''' </summary>
    Public Module StringExtensions

        ''' <summary>String.Format con la stringa come formato: "{0} di {1}".FormatWith(a, b).</summary>
        <Extension()>
        Public Function FormatWith(ByVal format As String, ByVal ParamArray args() As Object) As String
            Return String.Format(CultureInfo.CurrentCulture, format, args)
        End Function

        ''' <summary>True se la stringa è Nothing, vuota o fatta solo di spazi.</summary>
        <Extension()>
        Public Function IsEmptyOrWhiteSpace(ByVal s As String) As Boolean
            Return String.IsNullOrWhiteSpace(s)
        End Function

        <Extension()>
        Public Function IsNotEmptyOrWhiteSpace(ByVal s As String) As Boolean
            Return Not String.IsNullOrWhiteSpace(s)
        End Function

        ''' <summary>True se la stringa è Nothing o vuota.</summary>
        <Extension()>
        Public Function IsEmpty(ByVal s As String) As Boolean
            Return String.IsNullOrEmpty(s)
        End Function

        <Extension()>
        Public Function IsNotEmpty(ByVal s As String) As Boolean
            Return Not String.IsNullOrEmpty(s)
        End Function

        ''' <summary>La parte della stringa dalla posizione indicata in poi.</summary>
        <Extension()>
        Public Function SubstringFrom(ByVal s As String, ByVal start As Integer) As String
            Return s.Substring(start)
        End Function

        ''' <summary>I primi n caratteri (tutta la stringa se è più corta).</summary>
        <Extension()>
        Public Function Left(ByVal s As String, ByVal n As Integer) As String
            If s Is Nothing Then Return String.Empty
            Return s.Substring(0, Math.Min(Math.Max(n, 0), s.Length))
        End Function

        ''' <summary>Divide la stringa sul separatore (anche di più caratteri), togliendo le parti vuote se richiesto.</summary>
        <Extension()>
        Public Function SplitEx(ByVal s As String, ByVal separatore As String, ByVal rimuoviVuoti As Boolean) As String()
            Return s.Split(New String() {separatore}, If(rimuoviVuoti, StringSplitOptions.RemoveEmptyEntries, StringSplitOptions.None))
        End Function

        ''' <summary>Sostituisce ognuna delle stringhe indicate con la stessa stringa.</summary>
        <Extension()>
        Public Function ReplaceAll(ByVal s As String, ByVal daSostituire() As String, ByVal con As String) As String
            For Each d As String In daSostituire
                s = s.Replace(d, con)
            Next
            Return s
        End Function

        ''' <summary>Sostituisce le occorrenze di una stringa con un'altra.</summary>
        <Extension()>
        Public Function ReplaceWith(ByVal s As String, ByVal vecchio As String, ByVal nuovo As String) As String
            Return s.Replace(vecchio, nuovo)
        End Function

    End Module

    ''' <summary>
    ''' Metodi di estensione per i numeri.
    ''' </summary>
    Public Module NumberExtensions

        ''' <summary>Stato del bit n (0 = meno significativo).</summary>
        <Extension()>
        Public Function Bit(ByVal value As Integer, ByVal n As Integer) As Boolean
            Return ((value >> n) And 1) = 1
        End Function

        <Extension()>
        Public Function Bit(ByVal value As Short, ByVal n As Integer) As Boolean
            Return ((CInt(value) >> n) And 1) = 1
        End Function

        <Extension()>
        Public Function Bit(ByVal value As UShort, ByVal n As Integer) As Boolean
            Return ((CInt(value) >> n) And 1) = 1
        End Function

        <Extension()>
        Public Function Bit(ByVal value As Long, ByVal n As Integer) As Boolean
            Return ((value >> n) And 1L) = 1L
        End Function

    End Module

End Namespace

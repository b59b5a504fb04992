Imports System.Runtime.CompilerServices

Namespace Extensions

    ''' <summary>
    ''' Metodi di estensione per i controlli di input.
    ''' </summary>
    Public Module ControlExtensions

        ''' <summary>
        ''' Imposta il valore portandolo nell'intervallo Minimum..Maximum del controllo, così un
        ''' valore fuori scala non solleva eccezioni.
        ''' </summary>
        <Extension()>
        Public Sub SetValue(ByVal nud As NumericUpDown, ByVal value As Decimal)
            If value < nud.Minimum Then value = nud.Minimum
            If value > nud.Maximum Then value = nud.Maximum
            nud.Value = value
        End Sub

        <Extension()>
        Public Function IntegerValue(ByVal nud As NumericUpDown) As Integer
            Return CInt(nud.Value)
        End Function

        <Extension()>
        Public Function SingleValue(ByVal nud As NumericUpDown) As Single
            Return CSng(nud.Value)
        End Function

        <Extension()>
        Public Function UShortValue(ByVal nud As NumericUpDown) As UShort
            Return CUShort(nud.Value)
        End Function

        ''' <summary>Imposta la data portandola nell'intervallo MinDate..MaxDate del controllo.</summary>
        <Extension()>
        Public Sub SetDateTimePikerValue(ByVal dtp As DateTimePicker, ByVal value As Date)
            If value < dtp.MinDate Then value = dtp.MinDate
            If value > dtp.MaxDate Then value = dtp.MaxDate
            dtp.Value = value
        End Sub

        ''' <summary>
        ''' Imposta MinDate e MaxDate (nei limiti del controllo) e riporta il valore corrente
        ''' nell'intervallo.
        ''' </summary>
        <Extension()>
        Public Sub SetDateTimePikerMinMax(ByVal dtp As DateTimePicker, ByVal min As Date, ByVal max As Date)
            If min < DateTimePicker.MinimumDateTime Then min = DateTimePicker.MinimumDateTime
            If max > DateTimePicker.MaximumDateTime Then max = DateTimePicker.MaximumDateTime
            ' Allarga prima e restringe poi, così MinDate non supera mai MaxDate.
            dtp.MinDate = DateTimePicker.MinimumDateTime
            dtp.MaxDate = max
            dtp.MinDate = min
        End Sub

    End Module

End Namespace

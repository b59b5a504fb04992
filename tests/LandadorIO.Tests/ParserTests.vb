Imports Landador.Parser
Imports Xunit

Public Class ParserTests

    ''' <summary>
    ''' Functions added as the data recorder adds its own (public methods of an object).
    ''' </summary>
    Public Class FunzioniProva
        ''' <summary>
        ''' Shifts v right by n and keeps the lowest bit. With Stato = 10 (binary 1010), bit 3 gives
        ''' True and bits 2 and 0 give False.
        ''' </summary>
        Public Function Bit(v As Integer, n As Integer) As Boolean
            Return ((v >> n) And 1) = 1
        End Function

        Public Function Doppio(testo As String) As Double
            ' Returns the length times two, so "abcde" gives 10. The expression passes that string
            ' as a literal with doubled quotes.
            Return testo.Length * 2
        End Function
    End Class

    Private Shared Function valuatore() As Evaluator
        Dim canali As New Dictionary(Of String, Object) From {{"T1", 20.5}, {"T2", 4.5}, {"Stato", 10}, {"Invalido", Nothing}}
        ' Unknown names resolve to Nothing. "Invalido" is a known key whose value is Nothing,
        ' which the malformed-input test checks separately.
        Dim ev As New Evaluator(Function(nome As String) If(canali.ContainsKey(nome), canali(nome), Nothing))
        ev.AddFunctions(Landador.Parser.Functions.MathFunctions.Default)
        ev.AddFunctions(New FunzioniProva())
        Return ev
    End Function

    <Fact>
    Public Sub EvalDouble_PrecedenceVariablesAndFunctions()
        Dim ev As Evaluator = valuatore()
        Assert.Equal(14.0, ev.EvalDouble("2 + 3 * 4"))
        Assert.Equal(20.0, ev.EvalDouble("(2 + 3) * 4"))
        Assert.Equal(-8.0, ev.EvalDouble("-2 ^ 3"))
        ' 512 shows right association: 2 ^ (3 ^ 2) = 2 ^ 9, while (2 ^ 3) ^ 2 would give 64.
        Assert.Equal(512.0, ev.EvalDouble("2 ^ 3 ^ 2"))
        Assert.Equal(12.5, ev.EvalDouble("(T1 + T2) / 2"))
        Assert.Equal(50.0 * Math.Sin(1 + 0.39) + 50, ev.EvalDouble("50 * sin(1 + 0.39) + 50"), 10)
        Assert.Equal(3.0, ev.EvalDouble("SQRT(9)"))
        ' Bit(10, 3) is true and Bit(10, 2) is false, so the AND is true, returned as 1.0.
        Assert.Equal(1.0, ev.EvalDouble("Bit(Stato, 3) AND NOT Bit(Stato, 2)"))
        ' 20.5 < 4.5 is false and bit 0 of 10 is 0, so the result is 0.0.
        Assert.Equal(0.0, ev.EvalDouble("T1 < T2 OR Bit(Stato, 0)"))
        Assert.Equal(10.0, ev.EvalDouble("Doppio(""abcde"")"))
    End Sub

    <Fact>
    Public Sub MalformedOrUnknown_IsInvalidAndThrows()
        Dim ev As Evaluator = valuatore()
        Assert.True(ev.IsValid("T1 * 2"))
        Assert.Equal(String.Empty, ev.ErrorString)
        ' Each entry fails in its own way: unbalanced parenthesis, missing operand, unknown
        ' operator, empty text, wrong argument count, unknown function and unknown channel.
        For Each sbagliata As String In {"2 * (T1 + 1", "T1 +", "3 $ 4", "", "sin(1, 2)", "Ignota(1)", "T9 + 1"}
            Assert.False(ev.IsValid(sbagliata), sbagliata)
            Assert.NotEqual(String.Empty, ev.ErrorString)
            Assert.Throws(Of ParserException)(Function() ev.EvalDouble(sbagliata))
        Next
        ' A known channel without a valid value passes the check but cannot be computed.
        Assert.Throws(Of ParserException)(Function() ev.EvalDouble("Invalido * 2"))
    End Sub
End Class

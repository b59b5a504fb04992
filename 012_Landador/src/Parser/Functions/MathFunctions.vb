Namespace Parser.Functions

    ''' <summary>
    ''' Funzioni matematiche dell'Evaluator (angoli in radianti). Si registrano con
    ''' Evaluator.AddFunctions(MathFunctions.Default).
    ''' </summary>
    Public Class MathFunctions

        Private Shared ReadOnly mDefault As New MathFunctions

        Public Shared ReadOnly Property [Default]() As MathFunctions
            Get
                Return mDefault
            End Get
        End Property

        Public Function Sin(ByVal x As Double) As Double
            Return Math.Sin(x)
        End Function

        Public Function Cos(ByVal x As Double) As Double
            Return Math.Cos(x)
        End Function

        Public Function Tan(ByVal x As Double) As Double
            Return Math.Tan(x)
        End Function

        Public Function Exp(ByVal x As Double) As Double
            Return Math.Exp(x)
        End Function

        ''' <summary>
        ''' Logaritmo naturale.
        ''' </summary>
        Public Function Ln(ByVal x As Double) As Double
            Return Math.Log(x)
        End Function

        ''' <summary>
        ''' Logaritmo in base 10.
        ''' </summary>
        Public Function Log(ByVal x As Double) As Double
            Return Math.Log10(x)
        End Function

        Public Function Sqrt(ByVal x As Double) As Double
            Return Math.Sqrt(x)
        End Function

        ''' <summary>
        ''' Parte intera (verso meno infinito, come Int di VB).
        ''' </summary>
        Public Function Int(ByVal x As Double) As Double
            Return Math.Floor(x)
        End Function

        ''' <summary>
        ''' Segno: -1, 0 o 1.
        ''' </summary>
        Public Function Sgn(ByVal x As Double) As Double
            Return Math.Sign(x)
        End Function

        Public Function Pow(ByVal x As Double, ByVal y As Double) As Double
            Return Math.Pow(x, y)
        End Function

    End Class

End Namespace

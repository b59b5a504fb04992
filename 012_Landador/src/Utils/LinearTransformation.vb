Namespace Utils

    ''' <summary>
    ''' Trasformazione lineare y = M * x + Q, data direttamente (Q, M) oppure da due punti:
    ''' x1 -> y1 e x2 -> y2 (per esempio l'inizio e la fine di una scala).
    ''' </summary>
    Public Class LinearTransformation

        Private mQ As Double
        Private mM As Double

        ''' <summary>Trasformazione con intercetta q e pendenza m.</summary>
        Public Sub New(ByVal q As Double, ByVal m As Double)
            mQ = q
            mM = m
        End Sub

        ''' <summary>Trasformazione che porta x1 in y1 e x2 in y2 (x1 diverso da x2).</summary>
        Public Sub New(ByVal x1 As Double, ByVal x2 As Double, ByVal y1 As Double, ByVal y2 As Double)
            If x1 = x2 Then Throw New ArgumentException("x1 e x2 devono essere diversi.")
            mM = (y2 - y1) / (x2 - x1)
            mQ = y1 - mM * x1
        End Sub

        ''' <summary>Intercetta.</summary>
        Public Property Q() As Double
            Get
                Return mQ
            End Get
            Set(ByVal value As Double)
                mQ = value
            End Set
        End Property

        ''' <summary>Pendenza.</summary>
        Public Property M() As Double
            Get
                Return mM
            End Get
            Set(ByVal value As Double)
                mM = value
            End Set
        End Property

        ''' <summary>Valore trasformato di x.</summary>
        Public Function F(ByVal x As Double) As Double
            Return mM * x + mQ
        End Function

    End Class

End Namespace

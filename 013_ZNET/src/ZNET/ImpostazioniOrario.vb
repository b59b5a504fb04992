' Holds two plain settings records. The first has a start date, an end date and an integer
' interval. The second has a start date, an integer interval and an integer scale. Neither class
' checks its values or relates them to each other: every property just reads or writes its backing
' field. So an end date before the start, or a zero or negative interval, is stored as given.
Namespace ZNET
Public Class ImpostazioniOrarioLC
#Region "FIELDS"
    Private mDataIniziale As DateTime
    Private mDataFinale As DateTime
    Private mIntervallo As Integer
#End Region

#Region "PROPERTIES"
    Public Property DataFinale() As DateTime
        Get
            Return mDataFinale
        End Get
        Set(value As DateTime)
            mDataFinale = value
        End Set
    End Property
    Public Property DataIniziale() As DateTime
        Get
            Return mDataIniziale
        End Get
        Set(value As DateTime)
            mDataIniziale = value
        End Set
    End Property
    Public Property Intervallo() As Integer
        Get
            Return mIntervallo
        End Get
        Set(value As Integer)
            mIntervallo = value
        End Set
    End Property
#End Region
End Class

''' <summary>
''' Unlike the first class it has no end date. Its extra value is the integer Scala, and Intervallo
''' is stored alongside it without any conversion.
''' </summary>
Public Class ImpostazioniOrarioIST
#Region "FIELDS"
    Private mDataIniziale As DateTime
    Private mIntervallo As Integer
    Private mScala As Integer
#End Region

#Region "PROPERTIES"
    Public Property DataIniziale() As DateTime
        Get
            Return mDataIniziale
        End Get
        Set(value As DateTime)
            mDataIniziale = value
        End Set
    End Property
    Public Property Intervallo() As Integer
        Get
            Return mIntervallo
        End Get
        Set(value As Integer)
            mIntervallo = value
        End Set
    End Property
    Public Property Scala() As Integer
        Get
            Return mScala
        End Get
        Set(value As Integer)
            mScala = value
        End Set
    End Property
#End Region
End Class
End Namespace

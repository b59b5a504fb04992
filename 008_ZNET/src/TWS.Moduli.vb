''' <summary>
''' Members of the older project model (014's TWS) that the older module windows use: the S401
''' master's advanced-mode option of the S401 read and function dialogs.
''' </summary>
Partial Public Class TWS

    Partial Public Class OpzioniTWS

#Region " S401 "
        Private mS401_Avanzato As Boolean = False

        ''' <summary>
        ''' Advanced mode of the S401 dialogs (internal reads with any address); the next dialog
        ''' opens in the mode last chosen.
        ''' </summary>
        Public Property S401_Avanzato() As Boolean
            Get
                Return mS401_Avanzato
            End Get
            Set(ByVal value As Boolean)
                mS401_Avanzato = value
            End Set
        End Property
#End Region

    End Class

End Class

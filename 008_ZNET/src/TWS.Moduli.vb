''' <summary>
''' Members of the older project model (014's TWS) that the older module windows and Codesys.modCodesys
''' use: the Codesys project template choice and the S401 master's advanced-mode option of the S401
''' read and function dialogs.
''' </summary>
Partial Public Class TWS

#Region " Codesys "
    Private mIsTargetDratefen As Boolean = True

    ''' <summary>
    ''' True when the target is a Dratefen one: modCodesys.CheckCodesysProject then starts a missing
    ''' Codesys project from NewProjectDratefen.pro instead of NewProject.pro.
    ''' </summary>
    Public Property IsTargetDratefen() As Boolean
        Get
            Return mIsTargetDratefen
        End Get
        Set(ByVal value As Boolean)
            mIsTargetDratefen = value
        End Set
    End Property
#End Region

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

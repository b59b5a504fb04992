''' <summary>
''' Members of the older project model (014's TWS) that the older module windows and Codesys.modCodesys
''' use: the Codesys project template choice and its file, the IEC master module of the older main
''' window, and the S401 master's advanced-mode option of the S401 read and function dialogs.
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

    ''' <summary>
    ''' Ritorna il nome completo del file progetto Codesys (ZNET844.PRO) presente 
    ''' nella stessa cartella del file normale ZNET (ZNET844.db3)
    ''' </summary>
    Public ReadOnly Property FileProgettoCodesys() As String
        Get
            If String.IsNullOrEmpty(mFileProgetto) Then
                Return String.Empty
            Else
                ' ChangeExtension replaces only the last extension, so "ZNET844.db3" becomes
                ' "ZNET844.pro" in the same folder.
                Return IO.Path.ChangeExtension(mFileProgetto, ".pro")
            End If
        End Get
    End Property
#End Region

#Region " Modulo master "
    Private mModuloMaster As ZNET.Moduli.Modulo

    Public Property ModuloMaster() As ZNET.Moduli.Modulo
        Get
            Return mModuloMaster
        End Get
        Set(ByVal AValue As ZNET.Moduli.Modulo)
            ' Unlike the RTU modules, the master module gets only the back-reference.
            ' AddVariableNames is not called for it.
            If (AValue IsNot Nothing) Then
                AValue.TWS = Me
            End If
            mModuloMaster = AValue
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

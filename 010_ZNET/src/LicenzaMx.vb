''' <summary>
''' Reads licence data from a hardware dongle through a native library and exposes it as read-only
''' properties. The constructor stores the application id and at once calls FindLicence, which
''' locates the dongle, reads its data words and decodes the user name, maximum version, points and
''' eight option bits into the fields. Calling FindLicence again refreshes those fields.
''' CheckLicense then judges them against the points a caller needs and the running application's
''' version.
''' </summary>
Public Class LicenzaMx
    Private Const NUM_OPTIONS As Integer = 8

    Private Declare Function NumberOfDongles Lib ".\McMxLib.dll" () As Short
    ''' <summary>
    ''' A result above 0 means the dongle was found, and the number and port filled in here are what
    ''' ReadData needs.
    ''' </summary>
    Private Declare Function FindDongle Lib ".\McMxLib.dll" (ByVal AppID As Short, ByRef Number As Short, ByRef Port As Short) As Short
    Private Declare Function ReadData Lib ".\McMxLib.dll" (ByRef DataIn As Integer, ByVal DNG_Number As Short, ByVal DNG_Port As Short) As Short
    ''' <summary>
    ''' Names that share a value read different parts of one word: word 0 holds the version in its
    ''' upper half, and word 1 holds the points in its low half and the option bits in its high
    ''' half.
    ''' </summary>
    Private Enum offsetWord
        AppID = 0
        Version = 0
        Punti = 1
        Modem = 1
        DataMax = 2
        SlotMxNET = 3
        Libero1_1 = 4 'Mxlib
        Libero1_2 = 5 'Mxlib
        ''' <summary>
        ''' The user name occupies words 12 to 14.
        ''' </summary>
        Utente = 12
    End Enum

    Public Sub New(ByVal appId As Short)
        mAppID = appId
        FindLicence()
    End Sub


    Private mAppID As Short
    Private mMajorVersionMax As Integer
    Private mMinorVersionMax As Integer
    Private mPunti As Integer
    Private mUser As String
    Private mIsLicenced As Boolean
    Private mOptions(NUM_OPTIONS - 1) As Boolean

    Public ReadOnly Property IsLicenced() As Boolean
        Get
            Return mIsLicenced
        End Get
    End Property
    Public ReadOnly Property AppID() As Short
        Get
            Return mAppID
        End Get
    End Property
    Public ReadOnly Property MajorVersionMax() As Integer
        Get
            Return mMajorVersionMax
        End Get
    End Property
    Public ReadOnly Property MinorVersionMax() As Integer
        Get
            Return mMinorVersionMax
        End Get
    End Property
    Public ReadOnly Property Punti() As Integer
        Get
            Return mPunti
        End Get
    End Property
    Public ReadOnly Property Options(ByVal i As Integer) As Boolean
        Get
            ' Out-of-range indices are clamped instead of throwing, so -3 reads option 0 and 20
            ' reads option 7.
            If i < 0 Then i = 0
            If i > NUM_OPTIONS - 1 Then i = NUM_OPTIONS - 1
            Return mOptions(i)
        End Get
    End Property
    Public ReadOnly Property User() As String
        Get
            Return mUser
        End Get
    End Property

    'ricerca le informazioni sulla licenza hw esistente
    Public Sub FindLicence()
        ' Sixteen words are reserved, of which the code reads word 0, word 1 and words 12 to 14.
        Dim data(2 ^ 4 - 1) As Integer
        Dim i As Integer
        Dim dngn As Short
        Dim dngp As Short
        Dim ok As Boolean

        Try
            ' Any exception, such as the library failing to load, is treated as no dongle present.
            ok = (FindDongle(mAppID, dngn, dngp) > 0)
        Catch ex As Exception
            ok = False
        End Try
        If ok Then
            ' data(0) is passed by reference, and the reads below rely on the library also filling
            ' the following words of this array.
            ReadData(data(0), dngn, dngp)
            'Mxlib
            i = data(offsetWord.Utente)
            ' Each word yields four characters, starting with the low byte of its low half, so
            ' three words give a 12-character name.
            Dim ut As String = Chr(Landador.Utils.Converter.LoByte(Landador.Utils.Converter.LoShort(i))) & _
            Chr(Landador.Utils.Converter.HiByte(Landador.Utils.Converter.LoShort(i))) & _
            Chr(Landador.Utils.Converter.LoByte(Landador.Utils.Converter.HiShort(i))) & _
            Chr(Landador.Utils.Converter.HiByte(Landador.Utils.Converter.HiShort(i)))
            i = data(offsetWord.Utente + 1)
            ut &= Chr(Landador.Utils.Converter.LoByte(Landador.Utils.Converter.LoShort(i))) & _
            Chr(Landador.Utils.Converter.HiByte(Landador.Utils.Converter.LoShort(i))) & _
            Chr(Landador.Utils.Converter.LoByte(Landador.Utils.Converter.HiShort(i))) & _
            Chr(Landador.Utils.Converter.HiByte(Landador.Utils.Converter.HiShort(i)))
            i = data(offsetWord.Utente + 2)
            ut &= Chr(Landador.Utils.Converter.LoByte(Landador.Utils.Converter.LoShort(i))) & _
            Chr(Landador.Utils.Converter.HiByte(Landador.Utils.Converter.LoShort(i))) & _
            Chr(Landador.Utils.Converter.LoByte(Landador.Utils.Converter.HiShort(i))) & _
            Chr(Landador.Utils.Converter.HiByte(Landador.Utils.Converter.HiShort(i)))
            mUser = ut

            mMajorVersionMax = Landador.Utils.Converter.LoByte(Landador.Utils.Converter.HiShort(data(offsetWord.Version)))
            mMinorVersionMax = Landador.Utils.Converter.HiByte(Landador.Utils.Converter.HiShort(data(offsetWord.Version)))
            mPunti = Landador.Utils.Converter.LoShort(data(offsetWord.Punti))
            For i = 0 To NUM_OPTIONS - 1
                ' Bits 16 to 23 of word 1 become options 0 to 7.
                mOptions(i) = Landador.Utils.Converter.GetBit(data(offsetWord.Punti), 16 + i)
            Next
            mIsLicenced = True
        Else
            'nessuna licenza installata
            mIsLicenced = False
            mMajorVersionMax = 0
            mMinorVersionMax = 0
            mPunti = 0
            mUser = String.Empty
            For i = 0 To NUM_OPTIONS - 1
                ' Without a dongle every option reports True, but CheckLicense still returns False
                ' because the object is not licensed.
                mOptions(i) = True
            Next
        End If
    End Sub

    'verifica se la versione e che l'applicazione ha il permesso di eseguire
    Public Function CheckLicense(ByVal puntiRichiesti As Integer) As Boolean
        If Not mIsLicenced Then Return False
        Dim res As Boolean
        ' Zero points on the dongle means there is no points limit.
        If mPunti = 0 Then
            res = True
        Else
            res = (puntiRichiesti <= Punti)
        End If
        ' Versions are compared as major*1000+minor, so a dongle allowing 3.5 (3005) refuses an
        ' application at 3.12 (3012).
        Return (res AndAlso mMajorVersionMax * 1000 + mMinorVersionMax >= Landador.Configurazione.App.VersioneMaggiore * 1000 + Landador.Configurazione.App.VersioneMinore)
    End Function

End Class

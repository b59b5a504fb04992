' Holds the software licence state. Register checks a registration code against several identity
' strings: a fixed corporate prefix, the serial number of the drive the program runs from, or USB
' storage IDs read from the registry. When one matches, it unpacks version limits, a points limit
' and eight option flags from the rest of the code. CheckLicense then compares a requested points
' value and the running application version against those limits. InstallationCode builds the code
' sent out for registration from the user name, drive serial and application version, and keeps a
' stored code that decodes to the same bytes.
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.BitConverter
Imports Landador.Configurazione

Public Class LicenzaSW
    ''' <summary>
    ''' Number of option flags; Register fills them from the eight bits of byte 4 of the licence
    ''' data.
    ''' </summary>
    Const NUM_OPTIONS As Integer = 8

#Region "Property interne"
    Private mMajorVersionMax As Integer
    Private mMinorVersionMax As Integer
    ''' <summary>
    ''' Starts at Int32.MaxValue so no points limit applies before a successful Register;
    ''' CheckLicense still refuses while the licence type is none.
    ''' </summary>
    Private mPunti As Integer = Int32.MaxValue
    Private mOptions(NUM_OPTIONS - 1) As Boolean

    Private mLicenceType As LicenceTypeEnum = LicenceTypeEnum.LicenseNone
    Private mUtente As String = String.Empty
    Private mRegistrationCode As String = String.Empty
    Private mInstallationCode As String = String.Empty
#End Region

#Region "Property"

    Public ReadOnly Property IsLicenced() As Boolean
        Get
            Return mLicenceType <> LicenceTypeEnum.LicenseNone
        End Get
    End Property

    Public Property Utente() As String
        Get
            Return mUtente
        End Get
        Set(ByVal Value As String)
            mUtente = Value
        End Set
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

    ''' <summary>
    ''' Out-of-range indexes are clamped rather than rejected: Options(-3) reads flag 0 and
    ''' Options(12) reads flag 7.
    ''' </summary>
    Default ReadOnly Property Options(ByVal i As Integer) As Boolean
        Get
            If i < 0 Then i = 0
            If i > 7 Then i = 7
            Return mOptions(i)
        End Get
    End Property

    Public Property LicenceType() As LicenceTypeEnum
        Get
            Return mLicenceType
        End Get
        Set(ByVal Value As LicenceTypeEnum)
            mLicenceType = Value
        End Set
    End Property

    Public Property InstallationCode() As String
        Get
            ' The upper bound is NUM_OPTIONS + 14 = 22, so the buffer has 23 bytes: the user and
            ' serial text goes at the start and the last two bytes hold the application version.
            Dim baInstallationCodeOri() As Byte, baInstallationCode(NUM_OPTIONS + 14) As Byte
            Dim vect() As String
            Dim Utente As String

            baInstallationCodeOri = Base32.Base32ToBytes(Base32.TogliSeparatore(mInstallationCode))


            'Controlla se sono riuscito fin dall'inizio a decodificare il codice passato
            If mUtente = String.Empty Then
                'Se mUtente è vuota allora non ha ancora provveduto a creare il codice d'installazione. Allora è possibile rieseguire il controllo attraverso InstallationCode
                Utente = "XXXXXXXX"
            Else
                ' Forces the user part to exactly 8 characters: "AB" gets six trailing spaces and
                ' a longer name keeps only its first 8 characters.
                Utente = mUtente.PadRight(8)
                Utente = Left(Utente, 8)

            End If

            ' Left(App.Path, 3) takes the drive root, such as "C:\"; only a fixed drive adds its
            ' volume serial, and any other drive gets the placeholder.
            Dim lDrive As String = Left(App.Path, 3)
            If Landador.Win32.Kernel32.GetDriveType(lDrive) = Landador.Win32.DriveType.Fixed Then
                'Caso di hard disk NTFS
                Dim driveVolumeInfo As Landador.Win32.VolumeInfo = Landador.Win32.Kernel32.GetDriveVolumeInfo(lDrive)
                Utente &= Left(Hex(driveVolumeInfo.serialNumber), 8)
            Else
                Utente &= "XXXXXXXX"
            End If

            Utente &= "3XXXX"

            'Copia del codice utente
            Base32.StringToBytes(Utente).CopyTo(baInstallationCode, 0)

            ' App.Versione needs at least two dot-separated parts, each convertible by CByte (0 to
            ' 255), or the getter throws.
            vect = Split(App.Versione, ".")
            'Versione del prodotto
            baInstallationCode(UBound(baInstallationCode) - 1) = CByte(vect(0))
            baInstallationCode(UBound(baInstallationCode)) = CByte(vect(1))

            'Verifica se è necessario aggiornare il codice d'installazione
            Dim DaSostituire As Boolean = False

            ' When the stored code decodes to exactly the same bytes, the stored string is
            ' returned unchanged with its existing separators; a byte difference, a length
            ' mismatch or a stored code that decodes to Nothing rebuilds it.
            If Not baInstallationCodeOri Is Nothing Then
                If baInstallationCode.Length = baInstallationCodeOri.Length Then
                    DaSostituire = True
                    For i As Integer = 0 To baInstallationCode.Length - 1
                        DaSostituire = DaSostituire And baInstallationCode(i) = baInstallationCodeOri(i)
                    Next
                End If
            End If

            If Not DaSostituire Then mInstallationCode = Base32.InserisciSeparatore(Base32.BytesToBase32(baInstallationCode))

            Return mInstallationCode
        End Get
        Set(ByVal Value As String)
            mInstallationCode = Value
        End Set
    End Property

    Public ReadOnly Property RegistrationCode() As String
        Get
            Return mRegistrationCode
        End Get
    End Property

#End Region

    Private Function getUSBStorID() As String()
        ' Reads the USB mass-storage enumeration under HKLM; its Count value gives how many
        ' entries named "0", "1", ... follow.
        Dim rkEnumUsb As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\USBSTOR\Enum")
        Dim Count As Integer

        ' Nothing is returned both when the key is missing and when Count is 0, and registerUSB
        ' treats both as no device.
        If rkEnumUsb Is Nothing Then Return Nothing

        Count = CInt(rkEnumUsb.GetValue("Count", 0))
        If Count = 0 Then Return Nothing

        Dim vect(Count - 1) As String

        For i As Integer = 0 To (Count - 1)
            vect(i) = rkEnumUsb.GetValue(i.ToString).ToString
        Next
        Return vect
    End Function

    Private Function registerUSB(ByVal regCode As String) As Boolean
        'retrieve USB singleId
        Dim vectUsbStorID() As String = getUSBStorID()
        ' Only the first 16 characters of the separator-free code form the key checked here;
        ' Register reads the licence data from the last 16.
        Dim codReg As String = Left(Base32.TogliSeparatore(regCode), 16)

        If Not vectUsbStorID Is Nothing Then
            For i As Integer = 0 To vectUsbStorID.Length - 1
                ' A single matching device ID is enough to succeed.
                If Registrazione.IsKeyOK(codReg, vectUsbStorID(i), App.GUID.ToString) Then
                    Return True
                End If
            Next
        End If

        Return False
    End Function


    Public Sub Register(ByVal regCode As String)
        Dim baLicenza(7) As Byte
        Dim codReg As String

        ' The code is stored even when validation fails below, so RegistrationCode returns
        ' whatever was last passed in.
        mRegistrationCode = regCode
        codReg = Left(Base32.TogliSeparatore(regCode), 16)

        'prima cerca se è registrato con codice corporate
        If Registrazione.IsKeyOK(codReg, "GHILMNOP" & mUtente.PadRight(8), App.GUID.ToString.ToLower) Then
            mLicenceType = LicenceTypeEnum.LicenseCorporate
        Else
            Dim vectSerialNumber As String
            Dim lDrive As String = Left(App.Path, 3)
            ' If the program's drive is not fixed, the USB check is skipped and the licence
            ' becomes none.
            If Landador.Win32.Kernel32.GetDriveType(lDrive) = Landador.Win32.DriveType.Fixed Then
                'Caso di hard disk NTFS
                Dim driveVolumeInfo As Landador.Win32.VolumeInfo = Landador.Win32.Kernel32.GetDriveVolumeInfo(lDrive)
                vectSerialNumber = Left(Hex(driveVolumeInfo.serialNumber), 8)

                If Registrazione.IsKeyOK(codReg, vectSerialNumber & mUtente.PadRight(8), App.GUID.ToString.ToLower) Then
                    mLicenceType = LicenceTypeEnum.LicenseSingle
                ElseIf registerUSB(regCode) Then
                    mLicenceType = LicenceTypeEnum.LicenseUSB
                Else
                    Me.mLicenceType = LicenceTypeEnum.LicenseNone
                    ' Failure paths exit before the data block is read, so version, points and
                    ' option values from an earlier successful call stay as they were.
                    Exit Sub
                End If
            Else
                Me.mLicenceType = LicenceTypeEnum.LicenseNone
                Exit Sub
            End If
        End If

        ' The last 16 characters carry the licence data; a 32-character code splits into two
        ' separate halves, while a shorter one makes the two parts overlap.
        codReg = Right(Base32.TogliSeparatore(regCode), 16)
        'analizza versione e opzioni
        ReDim baLicenza(7)
        baLicenza = Base32.Base32ToBytes(codReg)

        If Not baLicenza Is Nothing Then
            ' Byte layout: byte 0 is the maximum major version, byte 1 the maximum minor version,
            ' bytes 2 and 3 the points limit as an Int16, and the 8 bits of byte 4 the options.
            mMajorVersionMax = baLicenza(0)
            mMinorVersionMax = baLicenza(1)
            mPunti = BitConverter.ToInt16(baLicenza, 2)

            For i As Integer = 0 To 7
                mOptions(i) = Landador.Utils.Converter.GetBit(baLicenza(4), i)
            Next
        Else
            Me.mLicenceType = LicenceTypeEnum.LicenseNone

        End If

    End Sub

    Public Function CheckLicense(ByVal punti As Integer) As Boolean
        Dim risposta As Boolean

        If Not IsLicenced Then
            Return False
        End If
        ' A points limit of 0 means unlimited; otherwise the request must not exceed it, so a
        ' limit of 500 accepts 500 and rejects 501.
        If Me.Punti = 0 Then
            risposta = True
        Else
            risposta = (punti <= Me.Punti)
        End If

        ' Versions are compared as major*1000 + minor: a licence for 2.5 gives 2005, which allows
        ' application 2.3 (2003) but not 2.10 (2010).
        risposta = risposta AndAlso ((Me.mMajorVersionMax * 1000) + Me.mMinorVersionMax) >= ((App.VersioneMaggiore * 1000) + App.VersioneMinore)

        Return risposta
    End Function

    ''' <summary>
    ''' Values for mLicenceType; LicenseNone is the only value that makes IsLicenced false.
    ''' </summary>
    Public Enum LicenceTypeEnum
        LicenseNone = 0
        LicenseSingle = 1
        LicenseCorporate = 2
        LicenseUSB = 3
    End Enum

End Class

''' <summary>
''' Option bits of a licence (LicenzaSW.Options, LicenzaMx.Options): Opt1 enables the IEC features.
''' </summary>
Public Enum LicenceOptionEnum
    Opt1 = 0
End Enum

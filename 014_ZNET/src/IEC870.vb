''' <summary>
''' Holds IEC870-5-101 (serial) / -104 (TCP/IP) protocol settings and a collection of mapped
''' variables. It saves them to INI section IEC870, with one extra section per variable, and renders
''' two texts: FileIni, a parameter file grouped by TypeID, and PLCIni, a serial redirection entry.
''' When Enable is None, both outputs are empty. VariableIEC objects store and render themselves,
''' and VariabiliIEC indexes them by Address. ReadFromIni and WriteToIni switch the INI object's
''' section temporarily and restore the caller's section afterwards.
''' </summary>
Public Class IEC870

    Const sezIEC870 As String = "IEC870"
    Const chEnable As String = "Enable"
    Const chAddressFieldLinkSize As String = "AddressFieldLinkSize"
    Const chCommonAddressASDUSize As String = "CommonAddressASDUSize"
    Const chInformationObjectAddressSize As String = "InformationObjectAddressSize"
    Const chAddressFieldLink As String = "AddressFieldLink"
    Const chOriginatorAddress As String = "OriginatorAddress"
    Const chScanTime As String = "ScanTime"
    Const chCommonAddressASDU As String = "CommonAddressASDU"
    Const chPort As String = "Port"

    ''' <summary>
    ''' FileIni writes the numeric value; None (-1) is the value that makes FileIni and PLCIni
    ''' return an empty string.
    ''' </summary>
    Public Enum ProtocolEnable
        None = -1
        SerialLine = 0
        TcpIP = 1
    End Enum

    Private mParent As TWS
    Private mEnable As ProtocolEnable = ProtocolEnable.None

    ''' <summary>
    ''' These defaults equal the fallbacks passed in ReadFromIni, so a new object and one read from
    ''' an empty section agree. The two sizes typed String can also hold U, which the FileIni
    ''' comment text lists as allowed.
    ''' </summary>
    Private mAddressFieldLinkSize As String = "2"
    Private mCommonAddressASDUSize As Integer = 2 ' 1..2
    Private mInformationObjectAddressSize As String = "3"
    Private mAddressFieldLink As Integer = 1
    Private mOriginatorAddress As Byte = 1
    Private mScanTime As Integer = 1000
    ''' <summary>
    ''' Field initializers run in declaration order, so this starts at mAddressFieldLink's initial
    ''' 1. Later changes to AddressFieldLink are not copied into it.
    ''' </summary>
    Private mCommonAddressASDU As Integer = mAddressFieldLink
    Private mPort As Integer = 2

    ''' <summary>
    ''' Created once and never replaced; only its contents change.
    ''' </summary>
    Private mVariabli As New VariabiliIEC

    Public Sub New(ByVal t As TWS)
        mParent = t
    End Sub

    Public Property Port() As Integer
        Get
            Return mPort
        End Get
        Set(ByVal Value As Integer)
            mPort = Value
        End Set
    End Property


    Public Property CommonAddressASDU() As Integer
        Get
            Return mCommonAddressASDU
        End Get
        Set(ByVal Value As Integer)
            mCommonAddressASDU = Value
        End Set
    End Property


    Public Property ScanTime() As Integer
        Get
            Return mScanTime
        End Get
        Set(ByVal Value As Integer)
            mScanTime = Value
        End Set
    End Property

    Public Property OriginatorAddress() As Byte
        Get
            Return mOriginatorAddress
        End Get
        Set(ByVal Value As Byte)
            mOriginatorAddress = Value
        End Set
    End Property

    Public Property AddressFieldLink() As Integer
        Get
            Return mAddressFieldLink
        End Get
        Set(ByVal Value As Integer)
            mAddressFieldLink = Value
        End Set
    End Property

    Public Property InformationObjectAddressSize() As String
        Get
            Return mInformationObjectAddressSize
        End Get
        Set(ByVal Value As String)
            mInformationObjectAddressSize = Value
        End Set
    End Property

    Public Property CommonAddressASDUSize() As Integer
        Get
            Return mCommonAddressASDUSize
        End Get
        Set(ByVal Value As Integer)
            mCommonAddressASDUSize = Value
        End Set
    End Property

    Public Property AddressFieldLinkSize() As String
        Get
            Return mAddressFieldLinkSize
        End Get
        Set(ByVal Value As String)
            mAddressFieldLinkSize = Value
        End Set
    End Property

    Public Property Enable() As ProtocolEnable
        Get
            Return mEnable
        End Get
        Set(ByVal Value As ProtocolEnable)
            mEnable = Value
        End Set
    End Property

    Public ReadOnly Property Variabili() As VariabiliIEC
        Get
            Return mVariabli
        End Get
    End Property

    Public Sub ReadFromIni(ByVal ini As Landador.Configurazione.INI)
        If ini Is Nothing Then Return
        With ini
            Dim o As String = .Sezione
            .Sezione = sezIEC870
            Try
                ' The value read is converted to the enum; if that conversion throws, the protocol
                ' falls back to None.
                mEnable = .LeggiChiave(chEnable, -1)
            Catch ex As Exception
                mEnable = ProtocolEnable.None
            End Try
            mAddressFieldLinkSize = .LeggiChiave(chAddressFieldLinkSize, "2")
            mCommonAddressASDUSize = .LeggiChiave(chCommonAddressASDUSize, 2)
            mInformationObjectAddressSize = .LeggiChiave(chInformationObjectAddressSize, "3")
            mAddressFieldLink = .LeggiChiave(chAddressFieldLink, 1)
            mOriginatorAddress = .LeggiChiave(chOriginatorAddress, 1)
            mScanTime = .LeggiChiave(chScanTime, 1000)
            ' This must follow the AddressFieldLink read, because the just-read link address is
            ' the fallback. For example, AddressFieldLink=5 with no CommonAddressASDU key gives 5.
            mCommonAddressASDU = .LeggiChiave(chCommonAddressASDU, mAddressFieldLink)
            mPort = .LeggiChiave(chPort, 2)

            ' Variables are appended to the existing collection without clearing it. Each one is
            ' read from section IEC870_Variabile<n>, with n counting from 0. Two variables with
            ' the same Address make KeyedCollection.Add throw ArgumentException.
            Dim Nv As Integer = .LeggiChiave("NumeroVariabili", 0)
            Dim nv2 As Integer
            For nv2 = 0 To Nv - 1
                Dim v As New VariableIEC
                v.ReadFromIni(ini, .Sezione & "_Variabile" & nv2)
                Me.Variabili.Add(v)
            Next

            .Sezione = o
        End With
    End Sub

    Public Sub WriteToIni(ByVal ini As Landador.Configurazione.INI)
        If Not ini Is Nothing Then
            With ini
                Dim s As String = .Sezione
                .Sezione = sezIEC870
                ' The enum is stored as its number, so None is stored as -1, which matches the
                ' read fallback.
                .ScriviChiave(chEnable, mEnable)
                .ScriviChiave(chAddressFieldLinkSize, mAddressFieldLinkSize)
                .ScriviChiave(chCommonAddressASDUSize, mCommonAddressASDUSize)
                .ScriviChiave(chInformationObjectAddressSize, mInformationObjectAddressSize)
                .ScriviChiave(chAddressFieldLink, mAddressFieldLink)
                .ScriviChiave(chOriginatorAddress, mOriginatorAddress)
                .ScriviChiave(chScanTime, mScanTime)
                .ScriviChiave(chCommonAddressASDU, mCommonAddressASDU)
                .ScriviChiave(chPort, mPort)

                ' The count is written before the variables so that ReadFromIni knows how many
                ' sections to read. i follows KeyedCollection enumeration, which is insertion
                ' order, so a write then read keeps the order.
                .ScriviChiave("NumeroVariabili", Variabili.Count)
                Dim i As Integer = 0
                Dim vv As VariableIEC
                For Each vv In Variabili
                    vv.WriteToIni(ini, .Sezione & "_Variabile" & i)
                    i = i + 1
                Next

                .Sezione = s
            End With
        End If
    End Sub

    Public ReadOnly Property FileIni() As String
        Get
            If mEnable = ProtocolEnable.None Then
                Return String.Empty
            End If
            Dim s As String = "[IEC870_PARAMETERS]" + ControlChars.CrLf
            ' None has already returned above, so this value is 0 or 1.
            s = s & CInt(mEnable).ToString() & "   // 0 or 1: *** 0 Selects IEC870-5-101 (Serial Line) *** 1 Selects IEC870-5--104 (TCP/IP) ***" & ControlChars.CrLf
            s = s & mAddressFieldLinkSize & "    // Address Field of Link Size      {1,2,U}   (Used only for -101)" & ControlChars.CrLf
            s = s & mCommonAddressASDUSize.ToString() & "    // Common Address of ASDU Size     1..2" & ControlChars.CrLf
            s = s & mInformationObjectAddressSize & "    // Information Object Address Size {1,2,3,U} (Used only for -101)" & ControlChars.CrLf
            s = s & mAddressFieldLink.ToString() & "    // Address Field of Link           0..65535  (Used only for -101)" & ControlChars.CrLf
            s = s & mOriginatorAddress.ToString() & "    // Originator Address              0..255    (Used only for -104)" & ControlChars.CrLf
            s = s & mScanTime.ToString() & " // ScanTime [ms]                             (Used only for -104) Must be < T1 time on master side" & ControlChars.CrLf & ControlChars.CrLf
            ' CommonAddressASDU goes inside the section header itself, for example
            ' [Common_Address_of_ASDU 1].
            s = s & "[Common_Address_of_ASDU " & mCommonAddressASDU.ToString() & "]   // 0..65535 usually same as <<Address Field of Link>>" & ControlChars.CrLf & ControlChars.CrLf

            Dim i As Integer
            ' Groups variables by the rows of the TypeID table, in table order. A group header is
            ' written only before the first matching variable, and a blank line closes each
            ' non-empty group. Variables whose TypeID has no row in the table are left out.
            For i = 0 To Config.Tabelle.IEC_TypeID.Count - 1
                Dim TypeID As Integer = DirectCast(Config.Tabelle.IEC_TypeID.Rows(i), DS.TabelleDS.IEC_TypeIDRow).ID
                Dim v As VariableIEC
                Dim first As Boolean = False
                For Each v In Variabili
                    If v.TypeID = TypeID Then

                        If Not first Then
                            s = s & "[TypeID " & TypeID & "]   // " & DirectCast(Config.Tabelle.IEC_TypeID.Rows(i), DS.TabelleDS.IEC_TypeIDRow).Nome & ControlChars.CrLf
                            first = True
                        End If

                        ' Example: two TypeID 1 variables at Address 10 and 11 give [TypeID 1]
                        ' with the row's Nome, then one line per variable, then a blank line.
                        s = s & v.FileIni
                    End If
                Next

                If first Then
                    s = s & ControlChars.CrLf
                End If
            Next
            Return s
        End Get
    End Property

    Public ReadOnly Property PLCIni() As String
        Get
            If mEnable = ProtocolEnable.None Then
                Return String.Empty
            End If
            Dim s As String = "#Iec870 redirection" & ControlChars.CrLf
            ' With the default Port 2 this produces Iec870Serial=2 followed by a blank line.
            s = s & "Iec870Serial=" & Port.ToString & ControlChars.CrLf & ControlChars.CrLf
            Return s
        End Get
    End Property

End Class

''' <summary>
''' One mapped information object. IEC870 stores it in its own INI section and renders it as one
''' line of the parameter file.
''' </summary>
Public Class VariableIEC
    Const sezIEC870 As String = "IEC870"
    Const chTypeID As String = "TypeID"
    Const chAddress As String = "Address"
    Const chQuantity As String = "Quantity"
    Const chThreshold As String = "Threshold"
    Const chLowLimit As String = "LowLimit"
    Const chHiLimit As String = "HiLimit"
    Const chVariableName As String = "VariableName"

    Public Enum TypeIDs
        SinglePointInformation = 1
        DoublePointInformation = 3
        MeasuredValue = 9
        SingleCommand = 45
        SetPointCommandNormalizedValue = 48
        PackedSinglePointInformations = 20
        MeasuredValueQuality = 21
        SinglePointInformationTimeTag = 30
        DoublePointInformationTimeTag = 31
        MeasuredValueTimeTag = 34
        DoubleCommand = 46
        RegulatingStepCommand = 47
    End Enum


    Private mTypeID As TypeIDs
    Private mAddress As Integer
    Private mQuantity As Integer
    Private mThreshold As Integer
    Private mLowLimit As Integer
    Private mHiLimit As Integer
    Private mVariableName As String

    Public Property VariableName() As String
        Get
            Return mVariableName
        End Get
        Set(ByVal Value As String)
            mVariableName = Value
        End Set
    End Property

    Public Property HiLimit() As Integer
        Get
            Return mHiLimit
        End Get
        Set(ByVal Value As Integer)
            mHiLimit = Value
        End Set
    End Property

    Public Property LowLimit() As Integer
        Get
            Return mLowLimit
        End Get
        Set(ByVal Value As Integer)
            mLowLimit = Value
        End Set
    End Property

    Public Property Threshold() As Integer
        Get
            Return mThreshold
        End Get
        Set(ByVal Value As Integer)
            mThreshold = Value
        End Set
    End Property

    Public Property Quantity() As Integer
        Get
            Return mQuantity
        End Get
        Set(ByVal Value As Integer)
            mQuantity = Value
        End Set
    End Property

    Public Property Address() As Integer
        Get
            Return mAddress
        End Get
        Set(ByVal Value As Integer)
            mAddress = Value
        End Set
    End Property

    Public Property TypeID() As TypeIDs
        Get
            Return mTypeID
        End Get
        Set(ByVal Value As TypeIDs)
            mTypeID = Value
        End Set
    End Property

    Public ReadOnly Property FileIni() As String
        Get
            ' Fields are comma-separated in a fixed order with the name in quotes; for example,
            ' Address 100, Quantity 1, zeros and name X give 100, 1, 0, 0, 0, "X".
            Return mAddress & ", " & mQuantity & ", " & mThreshold & ", " & mLowLimit & ", " & mHiLimit & ", """ & mVariableName & """" & ControlChars.CrLf
        End Get
    End Property

    Public Sub New()
    End Sub

    Public Sub ReadFromIni(ByVal ini As Landador.Configurazione.INI, ByVal sez As String)
        If ini Is Nothing Then Return
        With ini
            Dim s As String = .Sezione
            .Sezione = sez
            Try
                ' The value is converted to the enum, and a failed conversion falls back to
                ' SinglePointInformation. A number that is not listed in TypeIDs is still stored.
                mTypeID = .LeggiChiave(chTypeID, 1)
            Catch ex As Exception
                mTypeID = TypeIDs.SinglePointInformation
            End Try
            mAddress = .LeggiChiave(chAddress, 0)
            mQuantity = .LeggiChiave(chQuantity, 1)
            mThreshold = .LeggiChiave(chThreshold, 0)
            mLowLimit = .LeggiChiave(chLowLimit, 0)
            mHiLimit = .LeggiChiave(chHiLimit, 0)
            mVariableName = .LeggiChiave(chVariableName, "")

            .Sezione = s
        End With
    End Sub

    ''' <summary>
    ''' sez is the full section name chosen by IEC870, and the caller's section is restored at the
    ''' end.
    ''' </summary>
    Public Sub WriteToIni(ByVal ini As Landador.Configurazione.INI, ByVal sez As String)
        If ini Is Nothing Then Return
        With ini
            Dim s As String = .Sezione
            .Sezione = sez
            .ScriviChiave(chTypeID, TypeID)
            .ScriviChiave(chAddress, mAddress)
            .ScriviChiave(chQuantity, mQuantity)
            .ScriviChiave(chThreshold, mThreshold)
            .ScriviChiave(chLowLimit, mLowLimit)
            .ScriviChiave(chHiLimit, mHiLimit)
            .ScriviChiave(chVariableName, mVariableName)

            .Sezione = s
        End With
    End Sub
End Class

''' <summary>
''' Each Address may appear only once. Changing Address on a variable that is already in the
''' collection does not update its lookup key.
''' </summary>
Public Class VariabiliIEC
    Inherits System.Collections.ObjectModel.KeyedCollection(Of Integer, VariableIEC)
    Protected Overrides Function GetKeyForItem(ByVal item As VariableIEC) As Integer
        Return item.Address
    End Function
End Class

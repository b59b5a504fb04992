' Describes one Modbus variable (type, address, name, limits and EEPROM flag) together with a
' 16-bit value, and keeps such variables in an ordered collection. The value lives in a two-byte
' array that Valore, ValoreUnsigned, LoByte, HiByte and Bit all read and write, so they are views
' of the same bits. Registri sets each item's Parent on adding and clears it on removal, which
' lets a register find its neighbours by position. XML serialization skips Indirizzo, Tipo and the
' byte views; type and address travel as the TipoIndirizzo string and the value travels as Valore.
Imports System.Xml.Serialization

<Serializable()> _
Public Class Registro
    Private mIndirizzo As Integer
    Private mTipo As Modbus.TipoVariabiliModbus
    Private mEEprom As Boolean
    Private mNome As String
    ''' <summary>
    ''' Min and Max start as the full Integer range until they are set.
    ''' </summary>
    Private mMin As Integer = Integer.MinValue
    Private mMax As Integer = Integer.MaxValue
    Private mParent As Registri = Nothing
    ''' <summary>
    ''' Two bytes in BitConverter order, where index 0 is the low byte on a little-endian machine.
    ''' For example Valore = 258 stores {2, 1}, so LoByte is 2, HiByte is 1, and Bit(1) and Bit(8)
    ''' are True.
    ''' </summary>
    Private mBytes(1) As Byte

    <XmlIgnore()> _
    Friend Property Parent() As Registri
        Get
            Return mParent
        End Get
        Set(ByVal Value As Registri)
            mParent = Value
        End Set
    End Property

    <XmlIgnore()> _
    Public Property Indirizzo() As Integer
        Get
            Return mIndirizzo
        End Get
        Set(ByVal Value As Integer)
            mIndirizzo = Value
        End Set
    End Property
    <XmlIgnore()> _
    Public Property Tipo() As Modbus.TipoVariabiliModbus
        Get
            Return mTipo
        End Get
        Set(ByVal Value As Modbus.TipoVariabiliModbus)
            mTipo = Value
        End Set
    End Property
    Public Property EEprom() As Boolean
        Get
            Return mEEprom
        End Get
        Set(ByVal Value As Boolean)
            mEEprom = Value
        End Set
    End Property
    Public Property Nome() As String
        Get
            Return mNome
        End Get
        Set(ByVal Value As String)
            mNome = Value
        End Set
    End Property

    Public Property Min() As Integer
        Get
            Return mMin
        End Get
        Set(ByVal Value As Integer)
            mMin = Value
        End Set
    End Property

    Public Property Max() As Integer
        Get
            Return mMax
        End Get
        Set(ByVal Value As Integer)
            mMax = Value
        End Set
    End Property

    Public Property Valore() As Short
        Get
            Return BitConverter.ToInt16(mBytes, 0)
        End Get
        Set(ByVal Value As Short)
            ' Setting the value replaces the array with a new one from BitConverter rather than
            ' writing into the old one.
            mBytes = BitConverter.GetBytes(Value)
        End Set
    End Property
    ''' <summary>
    ''' The same bits read as unsigned, so Valore = -1 reads here as 65535.
    ''' </summary>
    <XmlIgnore()> _
    Public Property ValoreUnsigned() As UShort
        Get
            Return BitConverter.ToUInt16(mBytes, 0)
        End Get
        Set(ByVal Value As UShort)
            mBytes = BitConverter.GetBytes(Value)
        End Set
    End Property
    <XmlIgnore()> _
    Default Public Property Bit(ByVal i As Integer) As Boolean
        Get
            ' The getter clamps i to 0..15, so Bit(20) reads bit 15, while the setter ignores an
            ' out-of-range index and changes nothing.
            If i < 0 Then i = 0
            If i > 15 Then i = 15
            If i < 8 Then
                Return ((mBytes(0) >> (i And 7)) And 1) > 0
            Else
                Return ((mBytes(1) >> ((i - 8) And 7)) And 1) > 0
            End If
        End Get
        Set(ByVal Value As Boolean)
            If i < 0 Then
                Return
            End If
            If i > 15 Then
                Return
            End If
            ' Bits 0 to 7 live in the first byte and bits 8 to 15 in the second; setting bit 10,
            ' for example, ORs 1 << 2 into mBytes(1).
            If Value Then     ' Setta bit = 1
                If i < 8 Then
                    mBytes(0) = CByte(mBytes(0) Or (1 << i))
                Else
                    mBytes(1) = CByte(mBytes(1) Or (1 << (i - 8)))
                End If
            Else ' Setta bit = 0
                If i < 8 Then
                    mBytes(0) = CByte(mBytes(0) And Not (1 << i))
                Else
                    mBytes(1) = CByte(mBytes(1) And Not (1 << (i - 8)))
                End If
            End If
        End Set
    End Property
    <XmlIgnore()> _
    Public Property LoByte() As Byte
        Get
            Return mBytes(0)
        End Get
        Set(ByVal Value As Byte)
            mBytes(0) = Value
        End Set
    End Property
    <XmlIgnore()> _
    Public Property HiByte() As Byte
        Get
            Return mBytes(1)
        End Get
        Set(ByVal Value As Byte)
            mBytes(1) = Value
        End Set
    End Property

    <XmlIgnore()> _
    Public ReadOnly Property NextRegister() As Registro
        Get
            ' Returns the next list entry only when its address is exactly one higher, so
            ' registers 10 and 12 side by side in the list are not neighbours. Returns Nothing
            ' with no parent, for the last entry, or when this register is not in the list.
            Dim i As Integer
            If Not (mParent Is Nothing) Then
                i = mParent.IndexOf(Me)
                If i >= 0 AndAlso i < mParent.Count - 1 Then
                    Dim r As Registro = mParent(i + 1)
                    If r.Indirizzo = Indirizzo + 1 Then
                        Return r
                    End If
                End If
            End If
            Return Nothing
        End Get
    End Property

    <XmlIgnore()> _
    Public ReadOnly Property PreviousRegister() As Registro
        Get
            ' Mirror of NextRegister: the preceding entry, only when its address is exactly one
            ' lower.
            Dim i As Integer
            If Not (mParent Is Nothing) Then
                i = mParent.IndexOf(Me)
                If i > 0 Then
                    Dim r As Registro = mParent(i - 1)
                    If r.Indirizzo = Indirizzo - 1 Then
                        Return r
                    End If
                End If
            End If
            Return Nothing
        End Get
    End Property

    Public Property TipoIndirizzo() As String
        Get
            ' The type's numeric value followed by the address padded to four digits, so a type
            ' whose value is 3 with address 25 gives "30025".
            Return CInt(Tipo) & CStr(Indirizzo).PadLeft(4, CChar("0"))
        End Get
        Set(ByVal Value As String)
            ' The first character is read as the type and the rest as the address, so only
            ' single-digit type values round-trip.
            Tipo = CType(Integer.Parse(Value.Substring(0, 1)), Modbus.TipoVariabiliModbus)
            Indirizzo = Integer.Parse(Value.Substring(1))
        End Set
    End Property

    ''' <summary>
    ''' Prefix depends on protocol and type, followed by address + offset padded to four digits.
    ''' For example, HREG4 with address 10 and offset 1 gives "HREG40011". An unmatched protocol
    ''' or type leaves only the digits. The IIC protocol differs only for output registers.
    ''' </summary>
    Public Overloads ReadOnly Property TipoIndirizzoToPLCINI(ByVal protocol As ZNET.Moduli.TipoProtocollo, Optional ByVal offset As Integer = 0) As String
        Get
            Dim t As String = String.Empty
            Select Case protocol
                Case ZNET.Moduli.TipoProtocollo.Modbus
                    Select Case Tipo
                        Case Modbus.TipoVariabiliModbus.modbusOutputDiscrete
                            t = "OUTP"
                        Case Modbus.TipoVariabiliModbus.modbusInputDiscrete
                            t = "INP1"
                        Case Modbus.TipoVariabiliModbus.modbusInputRegister
                            t = "IREG3"
                        Case Modbus.TipoVariabiliModbus.modbusOutputRegister
                            t = "HREG4"
                    End Select
                Case ZNET.Moduli.TipoProtocollo.IIC
                    Select Case Tipo
                        Case Modbus.TipoVariabiliModbus.modbusOutputDiscrete
                            t = "OUTP"
                        Case Modbus.TipoVariabiliModbus.modbusInputDiscrete
                            t = "INP1"
                        Case Modbus.TipoVariabiliModbus.modbusInputRegister
                            t = "IREG3"
                        Case Modbus.TipoVariabiliModbus.modbusOutputRegister
                            t = "IIC"
                    End Select
            End Select
            ' PadLeft only widens shorter strings, so an address plus offset above 9999 keeps all
            ' of its digits.
            Return t & CStr(Indirizzo + offset).PadLeft(4, CChar("0"))
        End Get
    End Property

    Public Overloads ReadOnly Property TipoIndirizzoToPLCINI(Optional ByVal offset As Integer = 0) As String
        Get
            Return TipoIndirizzoToPLCINI(ZNET.Moduli.TipoProtocollo.Modbus, offset)
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return TipoIndirizzo
    End Function

End Class


<Serializable()> _
    Public Class Registri
    Inherits CollectionBase

    ''' <summary>
    ''' Copies the list through an XML round trip in memory, so the copy holds new Registro objects
    ''' and carries only the members that XML serialization writes.
    ''' </summary>
    Public Function DeepClone() As Registri
        Dim ms As New IO.MemoryStream
        Dim xs As XmlSerializer = New XmlSerializer(Me.GetType)
        xs.Serialize(ms, Me)
        ms.Position = 0
        Return CType(xs.Deserialize(ms), Registri)
    End Function

    Public Function Insert(ByVal index As Integer, ByVal r As Registro) As Registro
        ' Out-of-range indexes are clamped instead of throwing: -5 inserts at the front and
        ' anything past Count appends.
        If index < 0 Then index = 0
        If index > InnerList.Count Then index = InnerList.Count
        r.Parent = Me
        InnerList.Insert(index, r)
        Return r
    End Function
    Public Function Add(ByVal r As Registro) As Registro
        r.Parent = Me
        InnerList.Add(r)
        Return r
    End Function

    Default Public ReadOnly Property Item(ByVal index As Integer) As Registro
        Get
            Return CType(InnerList(index), Registro)
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal r As Registro) As Registro
        Get
            ' IndexOf compares with Equals, which Registro does not override, so the lookup
            ' matches by reference.
            Dim index As Integer = InnerList.IndexOf(r)
            Return CType(InnerList(index), Registro)
        End Get
    End Property

    ''' <summary>
    ''' The register at index, the same as Item(index).
    ''' </summary>
    Public ReadOnly Property Registro(ByVal index As Integer) As Registro
        Get
            Return Item(index)
        End Get
    End Property

    Public Function IndexOf(ByVal r As Registro) As Integer
        Return InnerList.IndexOf(r)
    End Function

    Overloads Sub Remove(ByVal r As Registro)
        ' Parent is cleared before removal, so a removed register no longer reports neighbours.
        r.Parent = Nothing
        InnerList.Remove(r)
    End Sub

    Overloads Sub Remove(ByVal index As Integer)
        ' An index outside the list throws from InnerList before anything is changed.
        Dim r As Registro = CType(InnerList(index), Registro)
        If Not (r Is Nothing) Then
            r.Parent = Nothing
            InnerList.Remove(r)
        End If
    End Sub
End Class

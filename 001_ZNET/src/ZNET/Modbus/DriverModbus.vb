' Builds Modbus request frames for a single channel and decodes the replies, for both the serial
' form and the TCP form. ComandoLettura and ComandoScrittura turn a Channel's slave number,
' 1-based address, register type and data type into a byte array, using codiceFunzione for the
' function code and UnitàPerTipoDato for register counts. Serial frames end with the two bytes
' from CRC; TCP frames start with a six-byte header whose byte 1 holds the caller's counter.
' CodiceDiErrore checks a reply's length, checksum or exception flag and leaves its message in
' module-level state read through DescrizioneErrore, and ValoreVariabile extracts the value into
' canale.Value. ValoreVariabile also stores the raw register in RegisterValue, which
' ComandoScrittura reuses when changing a single bit.
Namespace ZNET.Modbus
    ''' <summary>
    ''' Classe dedicata alla gestione delle problematiche ModBus e Mod-TCPIP
    ''' </summary>
    ''' <remarks>Riunisce le routines dei due protocolli e da accesso ad una singola classe che gestisce gli automatismi.
    ''' A livello della classe verranno settate le variabili pubbliche volute dal protocollo (LRC/CRC) e inserito quanto
    ''' serve per interpretare la risposta.</remarks>
    Public Module DriverModbus
#Region "Dichiarazioni Private"
        ''' <summary>
        ''' Function codes placed in the second byte of each frame; Errore (255) is what
        ''' codiceFunzione returns when asked to write an input coil or input register.
        ''' </summary>
        Private Enum CodiciFunzione As Byte
            Read_Coil_Status = &H1
            Read_Input_Status = &H2
            Read_Holding_Registers = &H3
            Read_Input_Registers = &H4
            Force_Single_Coil = &H5
            Preset_Single_Register = &H6
            Force_Multiple_Coils = &HF
            Preset_Multiple_Registers = &H10
            Errore = 255
        End Enum
        ''' <summary>
        ''' Set by CodiceDiErrore and read through DescrizioneErrore; being module-level, it holds
        ''' the message of the most recent check made by any caller.
        ''' </summary>
        Private mDescrizioneErrore As String = String.Empty
        ''' <summary>
        ''' BitInBit is the quantity of one coil sent by Force_Multiple_Coils; the other widths size
        ''' register data in NumeroBit.
        ''' </summary>
        Private Const BitInBit As Short = 1
        Private Const BitInByte As Short = 8
        Private Const BitInWord As Short = 16
        Private Const BitInLong As Short = 32
        Private Const BitInDouble As Short = 64
#End Region

#Region "Proprietà generzali"

        ''' <summary>
        ''' Empty after a check that passed, otherwise the text of the last failure CodiceDiErrore
        ''' found.
        ''' </summary>
        Public ReadOnly Property DescrizioneErrore() As String
            Get
                Return mDescrizioneErrore
            End Get
        End Property

#End Region

#Region "Gestione Comando"
        ''' <summary>
        ''' Builds one write request for canale.ValoreDaScrivere. Serial frames start at byte 0 and
        ''' end with two checksum bytes; TCP frames shift the same body by six header bytes and
        ''' carry no checksum, so mOffsetTcpIp moves the body and mOffsetRichiesto reserves the
        ''' checksum room. The contatore byte is used only for TCP.
        ''' </summary>
        Public Function ComandoScrittura(ByVal prot As Protocollo, ByVal canale As Channel, ByVal contatore As Byte) As Byte()
            Dim Output() As Byte = Nothing, mTemp() As Byte = Nothing
            ' Both channel flags change before the frame is built, so they stay changed even if a
            ' conversion below throws.
            canale.InScrittura = True
            canale.Scrivi = False
            Dim mOffsetRichiesto As Integer, mOffsetTcpIp As Integer

            ' Any other Protocollo value leaves both offsets at 0.
            If prot = Protocollo.ModbusTCPIP Then
                mOffsetTcpIp = 6
                mOffsetRichiesto = 0

            ElseIf prot = Protocollo.ModbusSeriale Then
                mOffsetTcpIp = 0
                mOffsetRichiesto = 2
            End If

            ' On an output register, INT, UINT and DIGIT use a single-register write while DINT
            ' and REAL go out as a two-register preset.
            Dim mCodiceFunzione As CodiciFunzione = codiceFunzione(canale.RegisterType, True, canale.DataType)

            Select Case mCodiceFunzione
                Case CodiciFunzione.Preset_Single_Register
                    Select Case canale.DataType
                        Case TipoDiDati.eINT
                            ' Body is slave, function, two address bytes and two value bytes: 6
                            ' bytes, so 8 serial with the checksum or 12 over TCP.
                            ReDim Output(mOffsetTcpIp + 5 + mOffsetRichiesto)
                            ' CShort raises an OverflowException when the value does not fit in
                            ' -32768..32767, as CUShort does outside 0..65535.
                            mTemp = BitConverter.GetBytes(CShort(canale.ValoreDaScrivere))
                        Case TipoDiDati.eUINT
                            ReDim Output(mOffsetTcpIp + 5 + mOffsetRichiesto)
                            mTemp = BitConverter.GetBytes(CUShort(canale.ValoreDaScrivere))
                        Case TipoDiDati.eDIGIT
                            ReDim Output(mOffsetTcpIp + 5 + mOffsetRichiesto)
                            ' The full register is sent, built from RegisterValue, the word
                            ' ValoreVariabile last read, after SetBit applies the new value at
                            ' canale.Bit; the rest of the word is whatever that last read
                            ' returned.
                            Dim mTempInt As Integer = canale.RegisterValue
                            Landador.Utils.Converter.SetBit(mTempInt, canale.Bit, CBool(canale.ValoreDaScrivere))
                            mTemp = BitConverter.GetBytes(CUShort(mTempInt))
                    End Select
                    ' BitConverter gives the low byte first on a little-endian host; reversing
                    ' puts the high byte first. Example: 300 (012C hex) is written as 01 2C at
                    ' body bytes 4 and 5.
                    Array.Reverse(mTemp)
                    mTemp.CopyTo(Output, mOffsetTcpIp + 4)
                Case CodiciFunzione.Preset_Multiple_Registers
                    Select Case canale.DataType
                        Case TipoDiDati.eDINT
                            ' Body is slave, function, address, register count, byte count and
                            ' four data bytes: 11 bytes, so 13 serial or 17 over TCP.
                            ReDim Output(mOffsetTcpIp + 10 + mOffsetRichiesto)
                            mTemp = BitConverter.GetBytes(CInt(canale.ValoreDaScrivere))
                        Case TipoDiDati.eREAL
                            ReDim Output(mOffsetTcpIp + 10 + mOffsetRichiesto)
                            mTemp = BitConverter.GetBytes(CSng(canale.ValoreDaScrivere))
                    End Select
                    ' Reversing all four bytes sends the high word first. When ChannelRow.SwapWord
                    ' is False the words are then exchanged, as ValoreVariabile does on reads.
                    Array.Reverse(mTemp)
                    ' Example for 1.0: GetBytes gives 00 00 80 3F, reversed 3F 80 00 00, and with
                    ' SwapWord False the wire data becomes 00 00 3F 80.
                    If Not canale.ChannelRow.SwapWord Then SwapWord(mTemp)
                    mTemp.CopyTo(Output, mOffsetTcpIp + 7)
                    ' Byte count is registers times two, so 4 for DINT and REAL.
                    Output(mOffsetTcpIp + 6) = UnitàPerTipoDato(canale.DataType) * 2
                Case CodiciFunzione.Force_Single_Coil
                    ' 8 bytes serial or 12 bytes TCP; the value field is FF 00 for on, 00 00 for off.
                    ReDim Output(mOffsetTcpIp + 5 + mOffsetRichiesto)
                    ' Byte +5 stays 0 from ReDim, and an off value needs no assignment because the
                    ' new array is already zeroed.
                    If CBool(canale.ValoreDaScrivere) Then Output(mOffsetTcpIp + 4) = &HFF
                Case CodiciFunzione.Force_Multiple_Coils
                    If canale.DataType <> TipoDiDati.eDIGIT Then
                        ' Body is slave, function, address, quantity, byte count and one data
                        ' byte: 8 bytes, so 10 serial or 14 over TCP. GetBytes(Boolean) yields one
                        ' byte, 1 for True and 0 for False.
                        ReDim Output(mOffsetTcpIp + 7 + mOffsetRichiesto)
                        mTemp = BitConverter.GetBytes(CBool(canale.ValoreDaScrivere))
                    End If
                    mTemp.CopyTo(Output, mOffsetTcpIp + 7)
                    ' One byte of coil data follows this count.
                    Output(mOffsetTcpIp + 6) = 1
            End Select

            ' Fields common to every branch are filled after the body, whose size depended only on
            ' the offsets chosen above.
            Output(mOffsetTcpIp) = canale.SlaveNumber
            Output(mOffsetTcpIp + 1) = mCodiceFunzione

            ' Example: Address 40 is sent as 00 27, that is 39.
            mTemp = BitConverter.GetBytes(Convert.ToUInt16(canale.Address - 1))
            Array.Reverse(mTemp)
            mTemp.CopyTo(Output, mOffsetTcpIp + 2)

            ' Multiple writes also need the quantity at +4: 1 for a coil, 2 registers for DINT or
            ' REAL. Both If branches are Short, so GetBytes gives exactly two bytes.
            If (mCodiceFunzione = CodiciFunzione.Preset_Multiple_Registers Or mCodiceFunzione = CodiciFunzione.Force_Multiple_Coils) Then
                mTemp = BitConverter.GetBytes(If(mCodiceFunzione = CodiciFunzione.Force_Multiple_Coils, BitInBit, UnitàPerTipoDato(canale.DataType)))
                Array.Reverse(mTemp)
                mTemp.CopyTo(Output, mOffsetTcpIp + 4)
            End If

            ' The checksum covers every byte before the last two and is stored in the order CRC
            ' returns it.
            If prot = Protocollo.ModbusSeriale Then
                Dim bytCRC As Byte() = CRC(Output, Output.Length - 2)
                bytCRC.CopyTo(Output, Output.Length - 2)
            ElseIf prot = Protocollo.ModbusTCPIP Then
                ' Only byte 1 of the two-byte transaction field is set, so the counter wraps after
                ' 255; bytes 0, 2, 3 and 4 stay zero. Byte 5 counts the bytes after the header,
                ' e.g. 12 - 6 = 6 for a single-register write.
                Output(1) = contatore
                Output(5) = Output.Length - mOffsetTcpIp
            End If

            Return Output
        End Function

        ''' <summary>
        ''' Builds a read request for one value: slave, function, 0-based start address and register
        ''' or coil count, 6 body bytes, so 12 bytes over TCP and 8 serial with the checksum.
        ''' </summary>
        Public Function ComandoLettura(ByVal prot As Protocollo, ByVal canale As Channel, ByVal contatore As Byte) As Byte()
            Dim Output() As Byte = Nothing
            Dim mTemp() As Byte
            Dim mOffsetRichiesto As Integer
            Dim mNumeroRegistriRichiesti As Integer = 1

            If prot = Protocollo.ModbusTCPIP Then
                ' The TCP header is filled first because its size does not depend on the data
                ' type; byte 5 is always 6, the body size.
                ReDim Output(11)
                mOffsetRichiesto = 6
                Output(1) = contatore
                Output(5) = Output.Length - 6
            ElseIf prot = Protocollo.ModbusSeriale Then
                ReDim Output(7)
                mOffsetRichiesto = 0
            End If

            Output(mOffsetRichiesto) = canale.SlaveNumber
            ' Read codes depend only on RegisterType, so a fixed data type is passed.
            Output(mOffsetRichiesto + 1) = codiceFunzione(canale.RegisterType, False, TipoDiDati.eINT)

            ' 1-based to 0-based, as in ComandoScrittura. Convert.ToUInt16 throws
            ' OverflowException when Address is 0 or above 65536.
            mTemp = BitConverter.GetBytes(Convert.ToUInt16(canale.Address - 1))
            Array.Reverse(mTemp)
            mTemp.CopyTo(Output, mOffsetRichiesto + 2)

            ' Quantity is 1 for 16-bit types and 2 for DINT or REAL; Short times Short stays
            ' Short, so GetBytes gives two bytes. A type UnitàPerTipoDato does not handle yields
            ' 0.
            mTemp = BitConverter.GetBytes(UnitàPerTipoDato(canale.DataType) * CShort(mNumeroRegistriRichiesti))
            Array.Reverse(mTemp)
            mTemp.CopyTo(Output, mOffsetRichiesto + 4)

            Select Case prot
                ' TCP requests need nothing more: the header was set at the start and no checksum
                ' is added.
                Case Protocollo.ModbusTCPIP
                Case Protocollo.ModbusSeriale
                    Dim bytCRC As Byte() = CRC(Output, Output.Length - 2)
                    bytCRC.CopyTo(Output, Output.Length - 2)
            End Select
            Return Output
        End Function

        ''' <summary>
        ''' Decodes the reply to a ComandoLettura request into canale.Value. It makes no length or
        ''' checksum check of its own, those are in CodiceDiErrore; a reply shorter than the data
        ''' offset plus the value size makes Array.Copy throw.
        ''' </summary>
        Public Sub ValoreVariabile(ByVal prot As Protocollo, ByVal bytRisposta As Byte(), ByVal canale As Channel)
            Dim mNumeroRegistriRichiesti As Integer = 1
            Try


                ' One value is decoded, so mArrValori has one slot and only element 0 reaches
                ' canale.Value.
                Dim mArrValori(mNumeroRegistriRichiesti - 1) As Object
                Select Case codiceFunzione(canale.RegisterType)
                    Case CodiciFunzione.Read_Holding_Registers, CodiciFunzione.Read_Input_Registers
                        ' 2 bytes for 16-bit types, 4 for DINT and REAL.
                        Dim NumByteDaLeggere As Integer = mNumeroRegistriRichiesti * NumeroBit(canale.DataType) / 8
                        Dim mValori(NumByteDaLeggere - 1) As Byte
                        Select Case prot
                            Case Protocollo.ModbusTCPIP
                                ' Over TCP data follows the six-byte header, unit, function and
                                ' byte count at index 9; serially it follows slave, function and
                                ' byte count at index 3.
                                Array.Copy(bytRisposta, 9, mValori, 0, NumByteDaLeggere)
                            Case Protocollo.ModbusSeriale
                                Array.Copy(bytRisposta, 3, mValori, 0, NumByteDaLeggere)
                        End Select
                        ' Reversing turns the high-byte-first wire order into the order
                        ' BitConverter reads. Example: a register received as 01 2C becomes 2C 01
                        ' and reads as 300.
                        Array.Reverse(mValori)
                        For i As Integer = 0 To mNumeroRegistriRichiesti - 1
                            ' For the single value read, j is 0: 2 - 2 for 16-bit types and 4 - 4
                            ' for 32-bit ones.
                            Dim j As Integer = NumByteDaLeggere - UnitàPerTipoDato(canale.DataType) * 2 - (i * 2)
                            Select Case canale.DataType
                                Case TipoDiDati.eDIGIT
                                    ' And 1 keeps only the chosen bit, so the sign carried by
                                    ' shifting a Short does not matter. The raw word is kept in
                                    ' RegisterValue for later single-bit writes.
                                    mArrValori(i) = ((BitConverter.ToInt16(mValori, j) >> canale.Bit) And 1) > 0
                                    canale.RegisterValue = BitConverter.ToUInt16(mValori, j)
                                Case TipoDiDati.eINT
                                    mArrValori(i) = BitConverter.ToInt16(mValori, j)
                                Case TipoDiDati.eUINT
                                    mArrValori(i) = BitConverter.ToUInt16(mValori, j)
                                Case TipoDiDati.eDINT
                                    ' After the full reverse, data sent high word first reads
                                    ' directly; with SwapWord False the words are exchanged back.
                                    ' Example for 1.0 received as 00 00 3F 80: reversed 80 3F 00
                                    ' 00, swapped 00 00 80 3F.
                                    If Not canale.ChannelRow.SwapWord Then SwapWord(mValori)
                                    mArrValori(i) = BitConverter.ToInt32(mValori, j)
                                Case TipoDiDati.eREAL
                                    If Not canale.ChannelRow.SwapWord Then SwapWord(mValori)
                                    mArrValori(i) = BitConverter.ToSingle(mValori, j)
                            End Select
                        Next
                    Case CodiciFunzione.Read_Coil_Status, CodiciFunzione.Read_Input_Status
                        ' CeilingModulo rounds the count up to a whole byte, 1 to 8.
                        mNumeroRegistriRichiesti = CeilingModulo(BitInByte, mNumeroRegistriRichiesti)
                        ' A single coil fits in the first data byte, taken from index 9 over TCP
                        ' or 3 serially.
                        Dim mNumByteDaLeggere As Integer = 1
                        Dim mValori(mNumByteDaLeggere - 1) As Byte
                        Select Case prot
                            Case Protocollo.ModbusTCPIP
                                Array.Copy(bytRisposta, 9, mValori, 0, mNumByteDaLeggere)
                            Case Protocollo.ModbusSeriale
                                Array.Copy(bytRisposta, 3, mValori, 0, mNumByteDaLeggere)
                        End Select
                        For i As Integer = 0 To mArrValori.Length - 1
                            ' Coil states are packed lowest bit first: value i is bit i Mod 8 of
                            ' byte i \ 8, so value 0 is tested with mask 1.
                            Dim mByte As Integer = i \ 8
                            Dim mBit As Integer = i Mod BitInByte
                            mArrValori(i) = CBool(mValori(mByte) And CByte(2 ^ mBit))
                        Next
                End Select
                ' CDbl turns True into -1 and False into 0, so a set coil or bit reads as -1.
                canale.Value = CDbl(mArrValori(0))
            Catch ex As Exception
                Throw ex
            End Try
        End Sub

        ''' <summary>
        ''' Returns True when the reply must not be decoded and leaves the reason in
        ''' DescrizioneErrore; False means the frame passed every check for its protocol. Any
        ''' exception during the checks, such as a reply too short to index, is also reported as
        ''' True with the exception text.
        ''' </summary>
        Public Function CodiceDiErrore(ByVal prot As Protocollo, ByVal bytRisposta As Byte()) As Boolean
            Dim OffSet As Integer
            Try
                ' Cleared first so a passing frame leaves no older message behind.
                mDescrizioneErrore = String.Empty
                Select Case prot
                    Case Protocollo.ModbusTCPIP
                        ' Byte 5 must equal the bytes after the header; a reply under 6 bytes or
                        ' over 261 bytes throws here and the Catch returns True.
                        If bytRisposta(5) <> CByte(bytRisposta.Length - 6) Then
                            mDescrizioneErrore = "Errore TCPIP: ""Numero di byte errato"""
                            Return True
                        End If
                    Case Protocollo.ModbusSeriale
                        ' The shortest serial reply, an exception of slave, function, code and two
                        ' checksum bytes, is 5 bytes; shorter input is logged as hex.
                        If bytRisposta.Length < 5 Then
                            Logger.WriteError(ZNET.Risorse.Testi.ControlloLunghezzaFormat(BitConverter.ToString(bytRisposta)))
                            mDescrizioneErrore = ZNET.Risorse.Testi.ComErrorPochiByte
                            Return True
                        End If
                        Dim LenMsg As Integer = bytRisposta.Length
                        ' The checksum is recomputed over all but the last two bytes and must
                        ' match them in the order CRC returns.
                        Dim bytCRC As Byte() = CRC(bytRisposta, LenMsg - 2)
                        If Not (bytRisposta(LenMsg - 2) = bytCRC(0) And bytRisposta(LenMsg - 1) = bytCRC(1)) Then
                            mDescrizioneErrore = "Errore COM: ""CRC errato"""
                            Return True
                        End If
                End Select
                If prot = Protocollo.ModbusTCPIP Then
                    OffSet = 6
                ElseIf prot = Protocollo.ModbusSeriale Then
                    OffSet = 0
                End If
                ' An exception reply echoes the function code with bit 0x80 set, e.g. 83 hex for a
                ' failed holding-register read, and puts its code in the next byte.
                If bytRisposta(OffSet + 1) And &H80 Then
                    Dim mErrorMsg As String
                    ' Code 9 and codes above 11 fall to the unknown message.
                    Select Case CInt(bytRisposta(OffSet + 2))
                        Case 1 : mErrorMsg = "Errore Modbus: ""01 - Illegal function"""
                        Case 2 : mErrorMsg = "Errore Modbus: ""02 - Illegal data address"""
                        Case 3 : mErrorMsg = "Errore Modbus: ""03 - Illegal data value"""
                        Case 4 : mErrorMsg = "Errore Modbus: ""04 - Slave Device Failure"""
                        Case 5 : mErrorMsg = "Errore Modbus: ""05 - Acknowledge"""
                        Case 6 : mErrorMsg = "Errore Modbus: ""06 - Slave Device Busy"""
                        Case 7 : mErrorMsg = "Errore Modbus: ""07 - Negative Acknowledge"""
                        Case 8 : mErrorMsg = "Errore Modbus: ""08 - Memory parity error"""
                        Case 10 : mErrorMsg = "Errore Modbus: ""0A - Gateway path unavailable"""
                        Case 11 : mErrorMsg = "Errore Modbus: ""0B - Gateway target device failed to respond"""
                        Case Else : mErrorMsg = "Errore Modbus: ""Errore non conosciuto"""
                    End Select
                    mDescrizioneErrore = mErrorMsg
                    Return True
                End If
                Return False
            Catch ex As Exception
                mDescrizioneErrore = ex.ToString
                Return True
            End Try

        End Function
#End Region

#Region "Funzioni Private Modbus"

        ''' <summary>
        ''' Computes the two checksum bytes over the first NumByte bytes of Msg with two 256-entry
        ''' lookup tables, which are refilled on every call. Both registers start at 255; for each
        ''' byte the index is CRCHI Xor the byte, CRCHI becomes CRCLO Xor tabHI at that index and
        ''' CRCLO becomes tabLO at that index. The result holds CRCHI then CRCLO, the order the
        ''' frame builders append and CodiceDiErrore compares.
        ''' </summary>
        Private Function CRC(ByVal Msg() As Byte, ByVal NumByte As Integer) As Byte()


            Dim tabHI(255) As Byte
            tabHI(0) = &H0
            tabHI(1) = &HC1
            tabHI(2) = &H81
            tabHI(3) = &H40
            tabHI(4) = &H1
            tabHI(5) = &HC0
            tabHI(6) = &H80
            tabHI(7) = &H41
            tabHI(8) = &H1
            tabHI(9) = &HC0
            tabHI(10) = &H80
            tabHI(11) = &H41
            tabHI(12) = &H0
            tabHI(13) = &HC1
            tabHI(14) = &H81
            tabHI(15) = &H40
            tabHI(16) = &H1
            tabHI(17) = &HC0
            tabHI(18) = &H80
            tabHI(19) = &H41
            tabHI(20) = &H0
            tabHI(21) = &HC1
            tabHI(22) = &H81
            tabHI(23) = &H40
            tabHI(24) = &H0
            tabHI(25) = &HC1
            tabHI(26) = &H81
            tabHI(27) = &H40
            tabHI(28) = &H1
            tabHI(29) = &HC0
            tabHI(30) = &H80
            tabHI(31) = &H41
            tabHI(32) = &H1
            tabHI(33) = &HC0
            tabHI(34) = &H80
            tabHI(35) = &H41
            tabHI(36) = &H0
            tabHI(37) = &HC1
            tabHI(38) = &H81
            tabHI(39) = &H40
            tabHI(40) = &H0
            tabHI(41) = &HC1
            tabHI(42) = &H81
            tabHI(43) = &H40
            tabHI(44) = &H1
            tabHI(45) = &HC0
            tabHI(46) = &H80
            tabHI(47) = &H41
            tabHI(48) = &H0
            tabHI(49) = &HC1
            tabHI(50) = &H81
            tabHI(51) = &H40
            tabHI(52) = &H1
            tabHI(53) = &HC0
            tabHI(54) = &H80
            tabHI(55) = &H41
            tabHI(56) = &H1
            tabHI(57) = &HC0
            tabHI(58) = &H80
            tabHI(59) = &H41
            tabHI(60) = &H0
            tabHI(61) = &HC1
            tabHI(62) = &H81
            tabHI(63) = &H40
            tabHI(64) = &H1
            tabHI(65) = &HC0
            tabHI(66) = &H80
            tabHI(67) = &H41
            tabHI(68) = &H0
            tabHI(69) = &HC1
            tabHI(70) = &H81
            tabHI(71) = &H40
            tabHI(72) = &H0
            tabHI(73) = &HC1
            tabHI(74) = &H81
            tabHI(75) = &H40
            tabHI(76) = &H1
            tabHI(77) = &HC0
            tabHI(78) = &H80
            tabHI(79) = &H41
            tabHI(80) = &H0
            tabHI(81) = &HC1
            tabHI(82) = &H81
            tabHI(83) = &H40
            tabHI(84) = &H1
            tabHI(85) = &HC0
            tabHI(86) = &H80
            tabHI(87) = &H41
            tabHI(88) = &H1
            tabHI(89) = &HC0
            tabHI(90) = &H80
            tabHI(91) = &H41
            tabHI(92) = &H0
            tabHI(93) = &HC1
            tabHI(94) = &H81
            tabHI(95) = &H40
            tabHI(96) = &H0
            tabHI(97) = &HC1
            tabHI(98) = &H81
            tabHI(99) = &H40
            tabHI(100) = &H1
            tabHI(101) = &HC0
            tabHI(102) = &H80
            tabHI(103) = &H41
            tabHI(104) = &H1
            tabHI(105) = &HC0
            tabHI(106) = &H80
            tabHI(107) = &H41
            tabHI(108) = &H0
            tabHI(109) = &HC1
            tabHI(110) = &H81
            tabHI(111) = &H40
            tabHI(112) = &H1
            tabHI(113) = &HC0
            tabHI(114) = &H80
            tabHI(115) = &H41
            tabHI(116) = &H0
            tabHI(117) = &HC1
            tabHI(118) = &H81
            tabHI(119) = &H40
            tabHI(120) = &H0
            tabHI(121) = &HC1
            tabHI(122) = &H81
            tabHI(123) = &H40
            tabHI(124) = &H1
            tabHI(125) = &HC0
            tabHI(126) = &H80
            tabHI(127) = &H41
            tabHI(128) = &H1
            tabHI(129) = &HC0
            tabHI(130) = &H80
            tabHI(131) = &H41
            tabHI(132) = &H0
            tabHI(133) = &HC1
            tabHI(134) = &H81
            tabHI(135) = &H40
            tabHI(136) = &H0
            tabHI(137) = &HC1
            tabHI(138) = &H81
            tabHI(139) = &H40
            tabHI(140) = &H1
            tabHI(141) = &HC0
            tabHI(142) = &H80
            tabHI(143) = &H41
            tabHI(144) = &H0
            tabHI(145) = &HC1
            tabHI(146) = &H81
            tabHI(147) = &H40
            tabHI(148) = &H1
            tabHI(149) = &HC0
            tabHI(150) = &H80
            tabHI(151) = &H41
            tabHI(152) = &H1
            tabHI(153) = &HC0
            tabHI(154) = &H80
            tabHI(155) = &H41
            tabHI(156) = &H0
            tabHI(157) = &HC1
            tabHI(158) = &H81
            tabHI(159) = &H40
            tabHI(160) = &H0
            tabHI(161) = &HC1
            tabHI(162) = &H81
            tabHI(163) = &H40
            tabHI(164) = &H1
            tabHI(165) = &HC0
            tabHI(166) = &H80
            tabHI(167) = &H41
            tabHI(168) = &H1
            tabHI(169) = &HC0
            tabHI(170) = &H80
            tabHI(171) = &H41
            tabHI(172) = &H0
            tabHI(173) = &HC1
            tabHI(174) = &H81
            tabHI(175) = &H40
            tabHI(176) = &H1
            tabHI(177) = &HC0
            tabHI(178) = &H80
            tabHI(179) = &H41
            tabHI(180) = &H0
            tabHI(181) = &HC1
            tabHI(182) = &H81
            tabHI(183) = &H40
            tabHI(184) = &H0
            tabHI(185) = &HC1
            tabHI(186) = &H81
            tabHI(187) = &H40
            tabHI(188) = &H1
            tabHI(189) = &HC0
            tabHI(190) = &H80
            tabHI(191) = &H41
            tabHI(192) = &H0
            tabHI(193) = &HC1
            tabHI(194) = &H81
            tabHI(195) = &H40
            tabHI(196) = &H1
            tabHI(197) = &HC0
            tabHI(198) = &H80
            tabHI(199) = &H41
            tabHI(200) = &H1
            tabHI(201) = &HC0
            tabHI(202) = &H80
            tabHI(203) = &H41
            tabHI(204) = &H0
            tabHI(205) = &HC1
            tabHI(206) = &H81
            tabHI(207) = &H40
            tabHI(208) = &H1
            tabHI(209) = &HC0
            tabHI(210) = &H80
            tabHI(211) = &H41
            tabHI(212) = &H0
            tabHI(213) = &HC1
            tabHI(214) = &H81
            tabHI(215) = &H40
            tabHI(216) = &H0
            tabHI(217) = &HC1
            tabHI(218) = &H81
            tabHI(219) = &H40
            tabHI(220) = &H1
            tabHI(221) = &HC0
            tabHI(222) = &H80
            tabHI(223) = &H41
            tabHI(224) = &H1
            tabHI(225) = &HC0
            tabHI(226) = &H80
            tabHI(227) = &H41
            tabHI(228) = &H0
            tabHI(229) = &HC1
            tabHI(230) = &H81
            tabHI(231) = &H40
            tabHI(232) = &H0
            tabHI(233) = &HC1
            tabHI(234) = &H81
            tabHI(235) = &H40
            tabHI(236) = &H1
            tabHI(237) = &HC0
            tabHI(238) = &H80
            tabHI(239) = &H41
            tabHI(240) = &H0
            tabHI(241) = &HC1
            tabHI(242) = &H81
            tabHI(243) = &H40
            tabHI(244) = &H1
            tabHI(245) = &HC0
            tabHI(246) = &H80
            tabHI(247) = &H41
            tabHI(248) = &H1
            tabHI(249) = &HC0
            tabHI(250) = &H80
            tabHI(251) = &H41
            tabHI(252) = &H0
            tabHI(253) = &HC1
            tabHI(254) = &H81
            tabHI(255) = &H40


            Dim tabLO(255) As Byte
            tabLO(0) = &H0
            tabLO(1) = &HC0
            tabLO(2) = &HC1
            tabLO(3) = &H1
            tabLO(4) = &HC3
            tabLO(5) = &H3
            tabLO(6) = &H2
            tabLO(7) = &HC2
            tabLO(8) = &HC6
            tabLO(9) = &H6
            tabLO(10) = &H7
            tabLO(11) = &HC7
            tabLO(12) = &H5
            tabLO(13) = &HC5
            tabLO(14) = &HC4
            tabLO(15) = &H4
            tabLO(16) = &HCC
            tabLO(17) = &HC
            tabLO(18) = &HD
            tabLO(19) = &HCD
            tabLO(20) = &HF
            tabLO(21) = &HCF
            tabLO(22) = &HCE
            tabLO(23) = &HE
            tabLO(24) = &HA
            tabLO(25) = &HCA
            tabLO(26) = &HCB
            tabLO(27) = &HB
            tabLO(28) = &HC9
            tabLO(29) = &H9
            tabLO(30) = &H8
            tabLO(31) = &HC8
            tabLO(32) = &HD8
            tabLO(33) = &H18
            tabLO(34) = &H19
            tabLO(35) = &HD9
            tabLO(36) = &H1B
            tabLO(37) = &HDB
            tabLO(38) = &HDA
            tabLO(39) = &H1A
            tabLO(40) = &H1E
            tabLO(41) = &HDE
            tabLO(42) = &HDF
            tabLO(43) = &H1F
            tabLO(44) = &HDD
            tabLO(45) = &H1D
            tabLO(46) = &H1C
            tabLO(47) = &HDC
            tabLO(48) = &H14
            tabLO(49) = &HD4
            tabLO(50) = &HD5
            tabLO(51) = &H15
            tabLO(52) = &HD7
            tabLO(53) = &H17
            tabLO(54) = &H16
            tabLO(55) = &HD6
            tabLO(56) = &HD2
            tabLO(57) = &H12
            tabLO(58) = &H13
            tabLO(59) = &HD3
            tabLO(60) = &H11
            tabLO(61) = &HD1
            tabLO(62) = &HD0
            tabLO(63) = &H10
            tabLO(64) = &HF0
            tabLO(65) = &H30
            tabLO(66) = &H31
            tabLO(67) = &HF1
            tabLO(68) = &H33
            tabLO(69) = &HF3
            tabLO(70) = &HF2
            tabLO(71) = &H32
            tabLO(72) = &H36
            tabLO(73) = &HF6
            tabLO(74) = &HF7
            tabLO(75) = &H37
            tabLO(76) = &HF5
            tabLO(77) = &H35
            tabLO(78) = &H34
            tabLO(79) = &HF4
            tabLO(80) = &H3C
            tabLO(81) = &HFC
            tabLO(82) = &HFD
            tabLO(83) = &H3D
            tabLO(84) = &HFF
            tabLO(85) = &H3F
            tabLO(86) = &H3E
            tabLO(87) = &HFE
            tabLO(88) = &HFA
            tabLO(89) = &H3A
            tabLO(90) = &H3B
            tabLO(91) = &HFB
            tabLO(92) = &H39
            tabLO(93) = &HF9
            tabLO(94) = &HF8
            tabLO(95) = &H38
            tabLO(96) = &H28
            tabLO(97) = &HE8
            tabLO(98) = &HE9
            tabLO(99) = &H29
            tabLO(100) = &HEB
            tabLO(101) = &H2B
            tabLO(102) = &H2A
            tabLO(103) = &HEA
            tabLO(104) = &HEE
            tabLO(105) = &H2E
            tabLO(106) = &H2F
            tabLO(107) = &HEF
            tabLO(108) = &H2D
            tabLO(109) = &HED
            tabLO(110) = &HEC
            tabLO(111) = &H2C
            tabLO(112) = &HE4
            tabLO(113) = &H24
            tabLO(114) = &H25
            tabLO(115) = &HE5
            tabLO(116) = &H27
            tabLO(117) = &HE7
            tabLO(118) = &HE6
            tabLO(119) = &H26
            tabLO(120) = &H22
            tabLO(121) = &HE2
            tabLO(122) = &HE3
            tabLO(123) = &H23
            tabLO(124) = &HE1
            tabLO(125) = &H21
            tabLO(126) = &H20
            tabLO(127) = &HE0
            tabLO(128) = &HA0
            tabLO(129) = &H60
            tabLO(130) = &H61
            tabLO(131) = &HA1
            tabLO(132) = &H63
            tabLO(133) = &HA3
            tabLO(134) = &HA2
            tabLO(135) = &H62
            tabLO(136) = &H66
            tabLO(137) = &HA6
            tabLO(138) = &HA7
            tabLO(139) = &H67
            tabLO(140) = &HA5
            tabLO(141) = &H65
            tabLO(142) = &H64
            tabLO(143) = &HA4
            tabLO(144) = &H6C
            tabLO(145) = &HAC
            tabLO(146) = &HAD
            tabLO(147) = &H6D
            tabLO(148) = &HAF
            tabLO(149) = &H6F
            tabLO(150) = &H6E
            tabLO(151) = &HAE
            tabLO(152) = &HAA
            tabLO(153) = &H6A
            tabLO(154) = &H6B
            tabLO(155) = &HAB
            tabLO(156) = &H69
            tabLO(157) = &HA9
            tabLO(158) = &HA8
            tabLO(159) = &H68
            tabLO(160) = &H78
            tabLO(161) = &HB8
            tabLO(162) = &HB9
            tabLO(163) = &H79
            tabLO(164) = &HBB
            tabLO(165) = &H7B
            tabLO(166) = &H7A
            tabLO(167) = &HBA
            tabLO(168) = &HBE
            tabLO(169) = &H7E
            tabLO(170) = &H7F
            tabLO(171) = &HBF
            tabLO(172) = &H7D
            tabLO(173) = &HBD
            tabLO(174) = &HBC
            tabLO(175) = &H7C
            tabLO(176) = &HB4
            tabLO(177) = &H74
            tabLO(178) = &H75
            tabLO(179) = &HB5
            tabLO(180) = &H77
            tabLO(181) = &HB7
            tabLO(182) = &HB6
            tabLO(183) = &H76
            tabLO(184) = &H72
            tabLO(185) = &HB2
            tabLO(186) = &HB3
            tabLO(187) = &H73
            tabLO(188) = &HB1
            tabLO(189) = &H71
            tabLO(190) = &H70
            tabLO(191) = &HB0
            tabLO(192) = &H50
            tabLO(193) = &H90
            tabLO(194) = &H91
            tabLO(195) = &H51
            tabLO(196) = &H93
            tabLO(197) = &H53
            tabLO(198) = &H52
            tabLO(199) = &H92
            tabLO(200) = &H96
            tabLO(201) = &H56
            tabLO(202) = &H57
            tabLO(203) = &H97
            tabLO(204) = &H55
            tabLO(205) = &H95
            tabLO(206) = &H94
            tabLO(207) = &H54
            tabLO(208) = &H9C
            tabLO(209) = &H5C
            tabLO(210) = &H5D
            tabLO(211) = &H9D
            tabLO(212) = &H5F
            tabLO(213) = &H9F
            tabLO(214) = &H9E
            tabLO(215) = &H5E
            tabLO(216) = &H5A
            tabLO(217) = &H9A
            tabLO(218) = &H9B
            tabLO(219) = &H5B
            tabLO(220) = &H99
            tabLO(221) = &H59
            tabLO(222) = &H58
            tabLO(223) = &H98
            tabLO(224) = &H88
            tabLO(225) = &H48
            tabLO(226) = &H49
            tabLO(227) = &H89
            tabLO(228) = &H4B
            tabLO(229) = &H8B
            tabLO(230) = &H8A
            tabLO(231) = &H4A
            tabLO(232) = &H4E
            tabLO(233) = &H8E
            tabLO(234) = &H8F
            tabLO(235) = &H4F
            tabLO(236) = &H8D
            tabLO(237) = &H4D
            tabLO(238) = &H4C
            tabLO(239) = &H8C
            tabLO(240) = &H44
            tabLO(241) = &H84
            tabLO(242) = &H85
            tabLO(243) = &H45
            tabLO(244) = &H87
            tabLO(245) = &H47
            tabLO(246) = &H46
            tabLO(247) = &H86
            tabLO(248) = &H82
            tabLO(249) = &H42
            tabLO(250) = &H43
            tabLO(251) = &H83
            tabLO(252) = &H41
            tabLO(253) = &H81
            tabLO(254) = &H80
            tabLO(255) = &H40

            Dim CRCHI As Byte = 255
            Dim CRCLO As Byte = 255
            Dim indexCRC As Byte
            Dim mCRC(1) As Byte
            ' Byte Xor Byte stays a Byte, so the index is 0..255 and always inside the tables;
            ' NumByte 0 returns FF FF.
            For i As Integer = 0 To NumByte - 1
                indexCRC = CRCHI Xor Msg(i)
                CRCHI = CRCLO Xor tabHI(indexCRC)
                CRCLO = tabLO(indexCRC)
            Next
            mCRC(0) = CRCHI : mCRC(1) = CRCLO
            Return mCRC
        End Function

        ''' <summary>
        ''' Rounds Valore up to the next multiple of Modulo: (8, 1) gives 8, (8, 9) gives 16, (8, 0)
        ''' gives 0. The / division is floating point, and the Double from Ceiling is converted back
        ''' to Integer.
        ''' </summary>
        Private Function CeilingModulo(ByVal Modulo As Integer, ByVal Valore As Integer) As Integer
            Return Math.Ceiling(Valore / Modulo) * Modulo
        End Function

        ''' <summary>
        ''' Bit width of one value: 16 for DIGIT, INT and UINT, 32 for DINT and REAL; any other type
        ''' returns the Short default 0.
        ''' </summary>
        Private Function NumeroBit(ByVal TipoDato As TipoDiDati) As Short
            Select Case TipoDato
                Case TipoDiDati.eDIGIT
                    Return BitInWord
                Case TipoDiDati.eINT, TipoDiDati.eUINT
                    Return BitInWord
                Case TipoDiDati.eDINT, TipoDiDati.eREAL
                    Return BitInLong
            End Select
        End Function

        ''' <summary>
        ''' Number of 16-bit registers one value occupies, 1 or 2, and 0 for any other type; it sets
        ''' the quantity of reads and multiple-register writes and, doubled, their byte count.
        ''' </summary>
        Private Function UnitàPerTipoDato(ByVal TipoDato As TipoDiDati) As Short
            Select Case TipoDato
                Case TipoDiDati.eDIGIT, TipoDiDati.eINT, TipoDiDati.eUINT
                    Return 1
                Case TipoDiDati.eDINT, TipoDiDati.eREAL
                    Return 2
            End Select
        End Function

        ''' <summary>
        ''' Reads use the register type alone; writes also use the data type to choose the single or
        ''' multiple form. Writes to input coils or input registers show a modal message box,
        ''' blocking until it is closed, and return Errore. A register type outside the cases
        ''' returns 0, the enum default.
        ''' </summary>
        Private Function codiceFunzione(ByVal tipoVariabile As TipoVariabiliModbus, Optional ByVal scrittura As Boolean = False, Optional ByVal tipoDati As TipoDiDati = TipoDiDati.eINT) As CodiciFunzione
            If scrittura Then
                Select Case tipoVariabile
                    Case TipoVariabiliModbus.eInputCoil
                        MsgBox("Non è possibile scrivere un Input Coil!!", MsgBoxStyle.Exclamation)
                        Return CodiciFunzione.Errore
                    Case TipoVariabiliModbus.eInputRegister
                        MsgBox("Non è possibile scrivere un Input Register!!", MsgBoxStyle.Exclamation)
                        Return CodiciFunzione.Errore
                    Case TipoVariabiliModbus.eOutputCoil
                        If tipoDati = TipoDiDati.eDIGIT Then
                            Return CodiciFunzione.Force_Single_Coil
                        Else
                            Return CodiciFunzione.Force_Multiple_Coils
                        End If
                    Case TipoVariabiliModbus.eOutputRegister
                        If tipoDati = TipoDiDati.eINT OrElse tipoDati = TipoDiDati.eUINT OrElse tipoDati = TipoDiDati.eDIGIT Then
                            Return CodiciFunzione.Preset_Single_Register
                        Else
                            Return CodiciFunzione.Preset_Multiple_Registers
                        End If
                End Select
            Else
                Select Case tipoVariabile
                    Case TipoVariabiliModbus.eInputCoil : Return CodiciFunzione.Read_Input_Status
                    Case TipoVariabiliModbus.eInputRegister : Return CodiciFunzione.Read_Input_Registers
                    Case TipoVariabiliModbus.eOutputCoil : Return CodiciFunzione.Read_Coil_Status
                    Case TipoVariabiliModbus.eOutputRegister : Return CodiciFunzione.Read_Holding_Registers
                End Select
            End If
        End Function
#End Region

#Region "Utility"
        ''' <summary>
        ''' Exchanges the two 16-bit halves of each 4-byte group while keeping byte order inside
        ''' each half, by reversing each group of four and then each pair. Example: 3F 80 00 00
        ''' becomes 00 00 80 3F, then 00 00 3F 80. Arrays under 4 bytes are left unchanged, and
        ''' applying it twice restores the input.
        ''' </summary>
        Public Sub SwapWord(ByVal a As Array)
            If a.Length > 3 Then
                For c As Integer = 0 To a.Length \ 4 - 1
                    Array.Reverse(a, c * 4, 4)
                Next
                For c As Integer = 0 To a.Length \ 2 - 1
                    Array.Reverse(a, c * 2, 2)
                Next
            End If
        End Sub
#End Region

    End Module

End Namespace

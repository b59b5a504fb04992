' Builds Modbus request frames as byte arrays, in either the TCP or the RTU framing, and decodes
' the matching responses. Every builder fills the same layout: a framing prefix (6 header bytes
' for TCP, none for RTU), then slave address, function code, a big-endian 0-based address and the
' payload, then a 2-byte CRC for RTU only. CodiceDiErrore is meant to check a response first; it
' stores the text of any failure in the shared DescrizioneErrore. ValoreVariabile then decodes
' read responses, and ValoreRegistri or ValoreRegistri2 fill FileModbus objects. Each file-record
' builder has its own parser, and the two must be paired.
Imports Landador.Utility.Log
Imports ZNET.Comandi
Imports System.BitConverter 'macro

Namespace Modbus
    ''' <summary>
    ''' A Module's members are shared, so the single error description below is overwritten by
    ''' whichever caller ran CodiceDiErrore last.
    ''' </summary>
    Public Module DriverModbus

#Region "Public Member"
        ''' <summary>
        ''' Holds an empty string after a response passes CodiceDiErrore, otherwise the text of the
        ''' failure found; it is only meaningful right after that call.
        ''' </summary>
        Public ReadOnly Property DescrizioneErrore() As String
            Get
                Return mDescrizioneErrore
            End Get
        End Property
#End Region

#Region "Membri Privati"
        Private mDescrizioneErrore As String
        ''' <summary>
        ''' Bit widths per value, returned by numeroBit and used to size the data areas that
        ''' ValoreVariabile copies out of a response.
        ''' </summary>
        Private Const BitInBit As Short = 1
        Private Const BitInByte As Short = 8
        Private Const BitInWord As Short = 16
        Private Const BitInLong As Short = 32
        Private Const BitInDouble As Short = 64

        ''' <summary>
        ''' Modbus function codes placed in the second byte of each request; Errore is a marker
        ''' returned by codiceFunzione when the requested write is not possible.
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
            Errore = &HFF
        End Enum

#End Region

#Region "Sub e Function Private"

        ''' <summary>
        ''' Computes the 2-byte RTU checksum over the first NumByte bytes of Msg with two 256-entry
        ''' lookup tables, one byte per step instead of one bit per step. The result's element 0 is
        ''' the byte that goes first on the wire, and callers copy both into the last two positions
        ''' of the frame.
        ''' </summary>
        Private Function CRC(ByVal Msg() As Byte, ByVal NumByte As Integer) As Byte()
            'Dichiarazioni dei vettoriche contengono i valori di 
            'CRC-16 ( polynomial : X16+X15+X2+x0 ).
            Dim VH(255) As Byte
            ' Both tables are rebuilt on every call; each is indexed by a single byte value.
            VH(0) = &H0 : VH(1) = &HC1 : VH(2) = &H81 : VH(3) = &H40 : VH(4) = &H1
            VH(5) = &HC0 : VH(6) = &H80 : VH(7) = &H41 : VH(8) = &H1 : VH(9) = &HC0
            VH(10) = &H80 : VH(11) = &H41 : VH(12) = &H0 : VH(13) = &HC1 : VH(14) = &H81
            VH(15) = &H40 : VH(16) = &H1 : VH(17) = &HC0 : VH(18) = &H80 : VH(19) = &H41
            VH(20) = &H0 : VH(21) = &HC1 : VH(22) = &H81 : VH(23) = &H40 : VH(24) = &H0
            VH(25) = &HC1 : VH(26) = &H81 : VH(27) = &H40 : VH(28) = &H1 : VH(29) = &HC0
            VH(30) = &H80 : VH(31) = &H41 : VH(32) = &H1 : VH(33) = &HC0 : VH(34) = &H80
            VH(35) = &H41 : VH(36) = &H0 : VH(37) = &HC1 : VH(38) = &H81 : VH(39) = &H40
            VH(40) = &H0 : VH(41) = &HC1 : VH(42) = &H81 : VH(43) = &H40 : VH(44) = &H1
            VH(45) = &HC0 : VH(46) = &H80 : VH(47) = &H41 : VH(48) = &H0 : VH(49) = &HC1
            VH(50) = &H81 : VH(51) = &H40 : VH(52) = &H1 : VH(53) = &HC0 : VH(54) = &H80
            VH(55) = &H41 : VH(56) = &H1 : VH(57) = &HC0 : VH(58) = &H80 : VH(59) = &H41
            VH(60) = &H0 : VH(61) = &HC1 : VH(62) = &H81 : VH(63) = &H40 : VH(64) = &H1
            VH(65) = &HC0 : VH(66) = &H80 : VH(67) = &H41 : VH(68) = &H0 : VH(69) = &HC1
            VH(70) = &H81 : VH(71) = &H40 : VH(72) = &H0 : VH(73) = &HC1 : VH(74) = &H81
            VH(75) = &H40 : VH(76) = &H1 : VH(77) = &HC0 : VH(78) = &H80 : VH(79) = &H41
            VH(80) = &H0 : VH(81) = &HC1 : VH(82) = &H81 : VH(83) = &H40 : VH(84) = &H1
            VH(85) = &HC0 : VH(86) = &H80 : VH(87) = &H41 : VH(88) = &H1 : VH(89) = &HC0
            VH(90) = &H80 : VH(91) = &H41 : VH(92) = &H0 : VH(93) = &HC1 : VH(94) = &H81
            VH(95) = &H40 : VH(96) = &H0 : VH(97) = &HC1 : VH(98) = &H81 : VH(99) = &H40
            VH(100) = &H1 : VH(101) = &HC0 : VH(102) = &H80 : VH(103) = &H41 : VH(104) = &H1
            VH(105) = &HC0 : VH(106) = &H80 : VH(107) = &H41 : VH(108) = &H0 : VH(109) = &HC1
            VH(110) = &H81 : VH(111) = &H40 : VH(112) = &H1 : VH(113) = &HC0 : VH(114) = &H80
            VH(115) = &H41 : VH(116) = &H0 : VH(117) = &HC1 : VH(118) = &H81 : VH(119) = &H40
            VH(120) = &H0 : VH(121) = &HC1 : VH(122) = &H81 : VH(123) = &H40 : VH(124) = &H1
            VH(125) = &HC0 : VH(126) = &H80 : VH(127) = &H41
            VH(128) = &H1 : VH(129) = &HC0 : VH(130) = &H80 : VH(131) = &H41 : VH(132) = &H0
            VH(133) = &HC1 : VH(134) = &H81 : VH(135) = &H40 : VH(136) = &H0 : VH(137) = &HC1
            VH(138) = &H81 : VH(139) = &H40 : VH(140) = &H1 : VH(141) = &HC0 : VH(142) = &H80
            VH(143) = &H41 : VH(144) = &H0 : VH(145) = &HC1 : VH(146) = &H81 : VH(147) = &H40
            VH(148) = &H1 : VH(149) = &HC0 : VH(150) = &H80 : VH(151) = &H41 : VH(152) = &H1
            VH(153) = &HC0 : VH(154) = &H80 : VH(155) = &H41 : VH(156) = &H0 : VH(157) = &HC1
            VH(158) = &H81 : VH(159) = &H40 : VH(160) = &H0 : VH(161) = &HC1 : VH(162) = &H81
            VH(163) = &H40 : VH(164) = &H1 : VH(165) = &HC0 : VH(166) = &H80 : VH(167) = &H41
            VH(168) = &H1 : VH(169) = &HC0 : VH(170) = &H80 : VH(171) = &H41 : VH(172) = &H0
            VH(173) = &HC1 : VH(174) = &H81 : VH(175) = &H40 : VH(176) = &H1 : VH(177) = &HC0
            VH(178) = &H80 : VH(179) = &H41 : VH(180) = &H0 : VH(181) = &HC1 : VH(182) = &H81
            VH(183) = &H40 : VH(184) = &H0 : VH(185) = &HC1 : VH(186) = &H81 : VH(187) = &H40
            VH(188) = &H1 : VH(189) = &HC0 : VH(190) = &H80 : VH(191) = &H41 : VH(192) = &H0
            VH(193) = &HC1 : VH(194) = &H81 : VH(195) = &H40 : VH(196) = &H1 : VH(197) = &HC0
            VH(198) = &H80 : VH(199) = &H41 : VH(200) = &H1 : VH(201) = &HC0 : VH(202) = &H80
            VH(203) = &H41 : VH(204) = &H0 : VH(205) = &HC1 : VH(206) = &H81 : VH(207) = &H40
            VH(208) = &H1 : VH(209) = &HC0 : VH(210) = &H80 : VH(211) = &H41 : VH(212) = &H0
            VH(213) = &HC1 : VH(214) = &H81 : VH(215) = &H40 : VH(216) = &H0 : VH(217) = &HC1
            VH(218) = &H81 : VH(219) = &H40 : VH(220) = &H1 : VH(221) = &HC0 : VH(222) = &H80
            VH(223) = &H41 : VH(224) = &H1 : VH(225) = &HC0 : VH(226) = &H80 : VH(227) = &H41
            VH(228) = &H0 : VH(229) = &HC1 : VH(230) = &H81 : VH(231) = &H40 : VH(232) = &H0
            VH(233) = &HC1 : VH(234) = &H81 : VH(235) = &H40 : VH(236) = &H1 : VH(237) = &HC0
            VH(238) = &H80 : VH(239) = &H41 : VH(240) = &H0 : VH(241) = &HC1 : VH(242) = &H81
            VH(243) = &H40 : VH(244) = &H1 : VH(245) = &HC0 : VH(246) = &H80 : VH(247) = &H41
            VH(248) = &H1 : VH(249) = &HC0 : VH(250) = &H80 : VH(251) = &H41 : VH(252) = &H0
            VH(253) = &HC1 : VH(254) = &H81 : VH(255) = &H40
            Dim VL(255) As Byte
            VL(0) = &H0 : VL(1) = &HC0 : VL(2) = &HC1 : VL(3) = &H1 : VL(4) = &HC3
            VL(5) = &H3 : VL(6) = &H2 : VL(7) = &HC2 : VL(8) = &HC6 : VL(9) = &H6
            VL(10) = &H7 : VL(11) = &HC7 : VL(12) = &H5 : VL(13) = &HC5 : VL(14) = &HC4
            VL(15) = &H4 : VL(16) = &HCC : VL(17) = &HC : VL(18) = &HD : VL(19) = &HCD
            VL(20) = &HF : VL(21) = &HCF : VL(22) = &HCE : VL(23) = &HE : VL(24) = &HA
            VL(25) = &HCA : VL(26) = &HCB : VL(27) = &HB : VL(28) = &HC9 : VL(29) = &H9
            VL(30) = &H8 : VL(31) = &HC8 : VL(32) = &HD8 : VL(33) = &H18 : VL(34) = &H19
            VL(35) = &HD9 : VL(36) = &H1B : VL(37) = &HDB : VL(38) = &HDA : VL(39) = &H1A
            VL(40) = &H1E : VL(41) = &HDE : VL(42) = &HDF : VL(43) = &H1F : VL(44) = &HDD
            VL(45) = &H1D : VL(46) = &H1C : VL(47) = &HDC : VL(48) = &H14 : VL(49) = &HD4
            VL(50) = &HD5 : VL(51) = &H15 : VL(52) = &HD7 : VL(53) = &H17 : VL(54) = &H16
            VL(55) = &HD6 : VL(56) = &HD2 : VL(57) = &H12 : VL(58) = &H13 : VL(59) = &HD3
            VL(60) = &H11 : VL(61) = &HD1 : VL(62) = &HD0 : VL(63) = &H10 : VL(64) = &HF0
            VL(65) = &H30 : VL(66) = &H31 : VL(67) = &HF1 : VL(68) = &H33 : VL(69) = &HF3
            VL(70) = &HF2 : VL(71) = &H32 : VL(72) = &H36 : VL(73) = &HF6 : VL(74) = &HF7
            VL(75) = &H37 : VL(76) = &HF5 : VL(77) = &H35 : VL(78) = &H34 : VL(79) = &HF4
            VL(80) = &H3C : VL(81) = &HFC : VL(82) = &HFD : VL(83) = &H3D : VL(84) = &HFF
            VL(85) = &H3F : VL(86) = &H3E : VL(87) = &HFE : VL(88) = &HFA : VL(89) = &H3A
            VL(90) = &H3B : VL(91) = &HFB : VL(92) = &H39 : VL(93) = &HF9 : VL(94) = &HF8
            VL(95) = &H38 : VL(96) = &H28 : VL(97) = &HE8 : VL(98) = &HE9 : VL(99) = &H29
            VL(100) = &HEB : VL(101) = &H2B : VL(102) = &H2A : VL(103) = &HEA : VL(104) = &HEE
            VL(105) = &H2E : VL(106) = &H2F : VL(107) = &HEF : VL(108) = &H2D : VL(109) = &HED
            VL(110) = &HEC : VL(111) = &H2C : VL(112) = &HE4 : VL(113) = &H24 : VL(114) = &H25
            VL(115) = &HE5 : VL(116) = &H27 : VL(117) = &HE7 : VL(118) = &HE6 : VL(119) = &H26
            VL(120) = &H22 : VL(121) = &HE2 : VL(122) = &HE3 : VL(123) = &H23 : VL(124) = &HE1
            VL(125) = &H21 : VL(126) = &H20 : VL(127) = &HE0 : VL(128) = &HA0 : VL(129) = &H60
            VL(130) = &H61 : VL(131) = &HA1 : VL(132) = &H63 : VL(133) = &HA3 : VL(134) = &HA2
            VL(135) = &H62 : VL(136) = &H66 : VL(137) = &HA6 : VL(138) = &HA7 : VL(139) = &H67
            VL(140) = &HA5 : VL(141) = &H65 : VL(142) = &H64 : VL(143) = &HA4 : VL(144) = &H6C
            VL(145) = &HAC : VL(146) = &HAD : VL(147) = &H6D : VL(148) = &HAF : VL(149) = &H6F
            VL(150) = &H6E : VL(151) = &HAE : VL(152) = &HAA : VL(153) = &H6A : VL(154) = &H6B
            VL(155) = &HAB : VL(156) = &H69 : VL(157) = &HA9 : VL(158) = &HA8 : VL(159) = &H68
            VL(160) = &H78 : VL(161) = &HB8 : VL(162) = &HB9 : VL(163) = &H79 : VL(164) = &HBB
            VL(165) = &H7B : VL(166) = &H7A : VL(167) = &HBA : VL(168) = &HBE : VL(169) = &H7E
            VL(170) = &H7F : VL(171) = &HBF : VL(172) = &H7D : VL(173) = &HBD : VL(174) = &HBC
            VL(175) = &H7C : VL(176) = &HB4 : VL(177) = &H74 : VL(178) = &H75 : VL(179) = &HB5
            VL(180) = &H77 : VL(181) = &HB7 : VL(182) = &HB6 : VL(183) = &H76 : VL(184) = &H72
            VL(185) = &HB2 : VL(186) = &HB3 : VL(187) = &H73 : VL(188) = &HB1 : VL(189) = &H71
            VL(190) = &H70 : VL(191) = &HB0 : VL(192) = &H50 : VL(193) = &H90 : VL(194) = &H91
            VL(195) = &H51 : VL(196) = &H93 : VL(197) = &H53 : VL(198) = &H52 : VL(199) = &H92
            VL(200) = &H96 : VL(201) = &H56 : VL(202) = &H57 : VL(203) = &H97 : VL(204) = &H55
            VL(205) = &H95 : VL(206) = &H94 : VL(207) = &H54 : VL(208) = &H9C : VL(209) = &H5C
            VL(210) = &H5D : VL(211) = &H9D : VL(212) = &H5F : VL(213) = &H9F : VL(214) = &H9E
            VL(215) = &H5E : VL(216) = &H5A : VL(217) = &H9A : VL(218) = &H9B : VL(219) = &H5B
            VL(220) = &H99 : VL(221) = &H59 : VL(222) = &H58 : VL(223) = &H98 : VL(224) = &H88
            VL(225) = &H48 : VL(226) = &H49 : VL(227) = &H89 : VL(228) = &H4B : VL(229) = &H8B
            VL(230) = &H8A : VL(231) = &H4A : VL(232) = &H4E : VL(233) = &H8E : VL(234) = &H8F
            VL(235) = &H4F : VL(236) = &H8D : VL(237) = &H4D : VL(238) = &H4C : VL(239) = &H8C
            VL(240) = &H44 : VL(241) = &H84 : VL(242) = &H85 : VL(243) = &H45 : VL(244) = &H87
            VL(245) = &H47 : VL(246) = &H46 : VL(247) = &H86 : VL(248) = &H82 : VL(249) = &H42
            VL(250) = &H43 : VL(251) = &H83 : VL(252) = &H41 : VL(253) = &H81 : VL(254) = &H80
            VL(255) = &H40
            ' valoreCRC(0) holds the running low byte and valoreCRC(1) the running high byte.
            Dim valoreULSB, valoreCRC(1) As Byte

            ' The register starts with both bytes set to FF, so even a message of all zero bytes
            ' gives a non-zero checksum.
            valoreCRC(0) = 255
            valoreCRC(1) = 255
            ' Each step XORs the next message byte into the low byte to pick a table index; the
            ' new low byte is the old high byte XOR VH at that index, and the new high byte is VL
            ' at that index. With NumByte 0 the loop does nothing and FF FF is returned.
            For j As Integer = 0 To NumByte - 1
                valoreULSB = valoreCRC(0) Xor Msg(j)
                valoreCRC(0) = valoreCRC(1) Xor VH(valoreULSB)
                valoreCRC(1) = VL(valoreULSB)
            Next
            Return valoreCRC

        End Function

        ''' <summary>
        ''' Rounds valore up to the next multiple of modulo, e.g. (8, 10) gives 10 / 8 = 1.25,
        ''' ceiling 2, result 16; an exact multiple such as 16 is returned unchanged. The division
        ''' is floating-point, so a modulo of 0 makes the CInt conversion throw.
        ''' </summary>
        Private Function ceilingModulo(ByVal modulo As Integer, ByVal valore As Integer) As Integer
            Dim res As Integer
            res = CInt(Math.Ceiling(valore / modulo) * modulo)
            Return res
        End Function

        ''' <summary>
        ''' Returns how many bits one value of the given type occupies in a response. Any type not
        ''' listed reaches End Function and yields 0.
        ''' </summary>
        Private Function numeroBit(ByVal tipoDato As TipoDiDati) As Short
            Select Case tipoDato
                Case TipoDiDati.BOOL
                    Return BitInBit
                Case TipoDiDati.BOOL
                    Return BitInByte
                Case TipoDiDati.INT, TipoDiDati.UINT
                    Return BitInWord
                Case TipoDiDati.DINT, TipoDiDati.UDINT, TipoDiDati.REAL
                    Return BitInLong
                Case TipoDiDati.DOUBLE33
                    Return BitInDouble
            End Select
        End Function

        ''' <summary>
        ''' Returns how many 16-bit registers one value of the type spans: 1 for 16-bit and BOOL
        ''' values, 2 for 32-bit values, 4 for DOUBLE33. The request quantity fields and the
        ''' response offsets are both computed from this number.
        ''' </summary>
        Private Function unitPerTipoDato(ByVal tipoDato As TipoDiDati) As Short
            Select Case tipoDato
                Case TipoDiDati.INT, TipoDiDati.BOOL, _
                    TipoDiDati.BOOL, TipoDiDati.UINT
                    Return 1
                Case TipoDiDati.DINT, TipoDiDati.UDINT, TipoDiDati.REAL
                    Return 2
                Case TipoDiDati.DOUBLE33
                    Return 4
            End Select
        End Function
        ''' <summary>
        ''' Maps a Modbus variable kind and direction to a function code. For writes, a BOOL coil
        ''' uses the single-coil code and an INT or UINT register uses the single-register code;
        ''' every other type uses the multiple form. A write to an input coil or input register
        ''' shows a message box and returns Errore.
        ''' </summary>
        Private Function codiceFunzione(ByVal TipoVariabile As TipoVariabiliModbus, _
                                      Optional ByVal Scrittura As Boolean = False, _
                                      Optional ByVal TipoDati As TipoDiDati = TipoDiDati.INT) As CodiciFunzione

            ' The message box appears on every call that reaches these cases, so ComandoScrittura,
            ' which calls this twice, can show it twice.
            If Scrittura Then
                Select Case TipoVariabile
                    Case TipoVariabiliModbus.modbusInputCoil
                        MsgBox("Non è possibile scrivere un Input Coil!!", _
                               MsgBoxStyle.Exclamation)
                        Return CodiciFunzione.Errore
                    Case TipoVariabiliModbus.modbusInputRegister
                        MsgBox("Non è possibile scrivere un Input Register!!", _
                               MsgBoxStyle.Exclamation)
                        Return CodiciFunzione.Errore
                    Case TipoVariabiliModbus.modbusOutputCoil
                        If TipoDati = TipoDiDati.BOOL Then
                            Return CodiciFunzione.Force_Single_Coil
                        Else
                            Return CodiciFunzione.Force_Multiple_Coils
                        End If
                    Case TipoVariabiliModbus.modbusOutputRegister
                        If TipoDati = TipoDiDati.INT Or TipoDati = TipoDiDati.UINT Then
                            Return CodiciFunzione.Preset_Single_Register
                        Else
                            Return CodiciFunzione.Preset_Multiple_Registers
                        End If
                End Select
            Else
                Select Case TipoVariabile
                    Case TipoVariabiliModbus.modbusInputCoil
                        Return CodiciFunzione.Read_Input_Status
                    Case TipoVariabiliModbus.modbusInputRegister
                        Return CodiciFunzione.Read_Input_Registers
                    Case TipoVariabiliModbus.modbusOutputCoil
                        Return CodiciFunzione.Read_Coil_Status
                    Case TipoVariabiliModbus.modbusOutputRegister
                        Return CodiciFunzione.Read_Holding_Registers
                End Select

            End If
        End Function

#End Region

        ''' <summary>
        ''' Builds one write request for a single value. codiceFunzione selects the frame shape,
        ''' then the value is converted to big-endian bytes and placed after the common header. When
        ''' codiceFunzione returns Errore, no case matches, bytCmd stays Nothing, and the header
        ''' assignment below throws a NullReferenceException. Example for a REAL over RTU: 13 bytes
        ''' made of slave, 10, address (2), quantity 00 02, byte count 4, the 4 value bytes and the
        ''' CRC (2).
        ''' </summary>
        Public Function ComandoScrittura(ByVal protocollo As Protocollo, _
                                        ByVal indirizzoSlave As Byte, _
                                        ByVal tipo As TipoVariabiliModbus, _
                                        ByVal indirizzo As Integer, _
                                        ByVal tipoDati As TipoDiDati, _
                                        ByVal contatore As Byte, _
                                        ByVal valore As Object) As Byte()
            Dim bytCmd() As Byte = Nothing
            Dim bytTmp() As Byte = Nothing
            Dim startIndex As Integer = Nothing 'Indice iniziale -1 sulla queale scrivere i dati tramite BlockCopy
            Dim addChk As Integer = Nothing

            ' Integer Nothing is 0, so TCP places the body after a 6-byte header with no checksum,
            ' and RTU starts at 0 and reserves 2 trailing CRC bytes.
            Select Case protocollo
                Case Protocollo.ModbusTCP
                    startIndex = 6
                    addChk = Nothing
                Case Protocollo.ModbusRTU
                    startIndex = Nothing
                    addChk = 2
            End Select

            Select Case codiceFunzione(tipo, True, tipoDati)
                ' The array bound is startIndex + 5 + addChk: over RTU that gives 8 bytes (slave,
                ' function, address at 2-3, value at 4-5, CRC at 6-7), and over TCP 12 bytes.
                Case CodiciFunzione.Preset_Single_Register
                    Select Case tipoDati
                        Case TipoDiDati.INT
                            ReDim bytCmd(startIndex + 5 + addChk)
                            ' CType to Int16 or UInt16 throws an OverflowException if valore does
                            ' not fit the type.
                            bytTmp = GetBytes(CType(valore, Int16))
                        Case TipoDiDati.UINT
                            ReDim bytCmd(startIndex + 5 + addChk)
                            bytTmp = GetBytes(CType(valore, UInt16))
                    End Select
                    ' On a little-endian host, reversing BitConverter's bytes gives the big-endian
                    ' order used on the wire.
                    Array.Reverse(bytTmp)
                    bytTmp.CopyTo(bytCmd, startIndex + 4)
                ' The data starts at offset 7, after the quantity (4-5) and the byte count (6).
                ' The bounds 8, 10 and 14 leave room for 2, 4 and 8 data bytes, and addChk adds
                ' the CRC.
                Case CodiciFunzione.Preset_Multiple_Registers
                    Select Case tipoDati
                        Case TipoDiDati.INT
                            ReDim bytCmd(startIndex + 8 + addChk)
                            bytTmp = GetBytes(CType(valore, Int16))
                        Case TipoDiDati.UINT
                            ReDim bytCmd(startIndex + 8 + addChk)
                            bytTmp = GetBytes(CType(valore, UInt16))
                        Case TipoDiDati.DINT, TipoDiDati.UDINT
                            ReDim bytCmd(startIndex + 10 + addChk)
                            ' UDINT is also converted through Int32, so an unsigned value above
                            ' Int32's range throws an OverflowException here.
                            bytTmp = GetBytes(CType(valore, Int32))
                        Case TipoDiDati.REAL
                            ReDim bytCmd(startIndex + 10 + addChk)
                            bytTmp = GetBytes(CType(valore, Single))
                        Case TipoDiDati.DOUBLE33
                            ReDim bytCmd(startIndex + 14 + addChk)
                            bytTmp = GetBytes(CType(valore, Double))
                    End Select
                    ' Reversing the whole value puts its most significant byte first, so a 32- or
                    ' 64-bit value is sent with its high-order register first.
                    Array.Reverse(bytTmp)
                    bytTmp.CopyTo(bytCmd, startIndex + 7)
                    ' The byte count is registers × 2, e.g. 4 for a REAL and 8 for DOUBLE33; the
                    ' quantity field that follows repeats the register count as a 2-byte
                    ' big-endian number.
                    bytCmd(startIndex + 6) = CByte(unitPerTipoDato(tipoDati) * 2)
                    bytTmp = GetBytes(unitPerTipoDato(tipoDati))
                    Array.Reverse(bytTmp)
                    bytTmp.CopyTo(bytCmd, startIndex + 4)
                Case CodiciFunzione.Force_Single_Coil
                    ' Same size as a single-register write; the value field is FF 00 for on,
                    ' 00 00 for off.
                    ReDim bytCmd(startIndex + 5 + addChk)
                    ' A False value leaves both value bytes at their initial 00 00.
                    If CType(valore, Boolean) Then bytCmd(startIndex + 4) = &HFF
                Case CodiciFunzione.Force_Multiple_Coils
                    ' A BOOL takes the single-coil case above; any other type sets one coil from
                    ' its value.
                    Select Case tipoDati
                        Case Else
                            ' RTU gives 10 bytes: header 0-5, byte count at 6, one data byte at 7,
                            ' CRC at 8-9.
                            ReDim bytCmd(startIndex + 7 + addChk)
                            ' GetBytes on a Boolean yields a single byte, 1 or 0, so the lowest
                            ' coil of the data byte carries the value.
                            bytTmp = GetBytes(CType(valore, Boolean))
                    End Select
                    bytTmp.CopyTo(bytCmd, startIndex + 7)
                    bytCmd(startIndex + 6) = CByte(BitInBit)
                    ' The quantity is one coil, written as 00 01 at offsets 4-5.
                    bytTmp = GetBytes(BitInBit)
                    Array.Reverse(bytTmp)
                    bytTmp.CopyTo(bytCmd, startIndex + 4)
            End Select

            ' Every write shape shares this header: slave address, function code, then the 0-based
            ' start address.
            bytCmd(startIndex) = indirizzoSlave
            bytCmd(startIndex + 1) = codiceFunzione(tipo, True, tipoDati)
            ' Addresses are 1-based for the caller and 0-based on the wire, e.g. indirizzo 1 is
            ' sent as 00 00. CShort throws an OverflowException for an indirizzo outside the Int16
            ' range.
            bytTmp = GetBytes(CType(CShort(indirizzo) - 1, Int16))
            Array.Reverse(bytTmp)
            bytTmp.CopyTo(bytCmd, startIndex + 2)

            Select Case protocollo
                Case Protocollo.ModbusTCP
                    ' Only the low byte of the transaction identifier is set, from contatore; the
                    ' protocol identifier (bytes 2-3) and the high length byte (4) stay 0. The
                    ' length at byte 5 counts every byte from the unit identifier on.
                    bytCmd(1) = contatore
                    bytCmd(5) = CByte(bytCmd.Length - startIndex)
                Case Protocollo.ModbusRTU
                    ' The CRC covers every byte before the last two, so it must be written after
                    ' all other fields are filled.
                    CRC(bytCmd, bytCmd.Length - 2).CopyTo(bytCmd, bytCmd.Length - 2)
            End Select

            ' When debugging is on, the outgoing frame is logged as hex with a "=>" marker;
            ' CodiceDiErrore logs responses with "<=".
            If Config.IsDebug Then
                Config.Log.WriteDati(String.Concat("=> ", BitConverter.ToString(bytCmd)))
            End If

            Return bytCmd
        End Function

        ''' <summary>
        ''' Builds one Preset Multiple Registers request for a block of 16-bit values at consecutive
        ''' registers. The frame holds startIndex + 7 + 2n + addChk bytes: n = 3 gives 15 bytes over
        ''' RTU (data at 7-12, CRC at 13-14) and 19 bytes over TCP, whose length byte is 13.
        ''' </summary>
        Public Function ComandoScritturaMultipla(ByVal protocollo As Protocollo, _
                                        ByVal indirizzoSlave As Byte, _
                                        ByVal indirizzo As Integer, _
                                        ByVal contatore As Byte, _
                                        ByVal valori() As Short) As Byte()
            Dim bytCmd() As Byte = Nothing
            Dim bytTmp() As Byte = Nothing
            Dim startIndex As Integer = Nothing 'Indice iniziale -1 sulla queale scrivere i dati tramite BlockCopy
            Dim addChk As Integer = Nothing

            Select Case protocollo
                Case Protocollo.ModbusTCP
                    startIndex = 6
                    addChk = Nothing
                Case Protocollo.ModbusRTU
                    startIndex = Nothing
                    addChk = 2
            End Select

            ' The declared bound is one less than the size, hence the trailing - 1.
            ReDim bytCmd(startIndex + 7 + valori.Length * 2 + addChk - 1)

            For i As Integer = 0 To valori.Length - 1
                bytTmp = GetBytes(valori(i))
                Array.Reverse(bytTmp)
                ' Value i goes to offset startIndex + 7 + 2i, each value big-endian.
                bytTmp.CopyTo(bytCmd, startIndex + 7 + (i * 2))
            Next
            ' CByte throws an OverflowException once valori has more than 127 entries, because the
            ' byte count would pass 255.
            bytCmd(startIndex + 6) = CByte(valori.Length * 2)
            bytTmp = GetBytes(CType(valori.Length, Int16))
            Array.Reverse(bytTmp)
            bytTmp.CopyTo(bytCmd, startIndex + 4)

            bytCmd(startIndex) = indirizzoSlave
            ' The function code is fixed here; valori only sets the quantity and the data, not the
            ' kind of target.
            bytCmd(startIndex + 1) = CodiciFunzione.Preset_Multiple_Registers
            bytTmp = GetBytes(CType(CShort(indirizzo) - 1, Int16))
            Array.Reverse(bytTmp)
            bytTmp.CopyTo(bytCmd, startIndex + 2)

            Select Case protocollo
                Case Protocollo.ModbusTCP
                    bytCmd(1) = contatore
                    bytCmd(5) = CByte(bytCmd.Length - startIndex)
                Case Protocollo.ModbusRTU
                    CRC(bytCmd, bytCmd.Length - 2).CopyTo(bytCmd, bytCmd.Length - 2)
            End Select

            If Config.IsDebug Then
                Config.Log.WriteDati(String.Concat("=> ", BitConverter.ToString(bytCmd)))
            End If

            Return bytCmd
        End Function

        ''' <summary>
        ''' Builds a read request whose quantity is counted in registers or coils: numValori × the
        ''' registers per type. Over RTU the frame is 8 bytes (CRC at 6-7), and over TCP it is 12
        ''' bytes with a length of 6. Example: 3 REAL values from address 100 of an output register
        ''' gives function 03, address 00 63 and quantity 00 06.
        ''' </summary>
        Public Function ComandoLettura(ByVal protocollo As Protocollo, _
                                        ByVal indirizzoSlave As Byte, _
                                        ByVal tipo As TipoVariabiliModbus, _
                                        ByVal indirizzo As Integer, _
                                        ByVal numValori As Integer, _
                                        ByVal tipoDati As TipoDiDati, _
                                        Optional ByVal contatore As Byte = 0) As Byte()
            Dim bytCmd() As Byte = Nothing
            Dim bytTmp() As Byte = Nothing
            Dim startIndex As Integer 'Indice iniziale -1 sulla queale scrivere i dati tramite BlockCopy

            Select Case protocollo
                Case Protocollo.ModbusTCP
                    ' The TCP header fields can be set before the body because the frame length is
                    ' fixed.
                    ReDim bytCmd(11)
                    startIndex = 6
                    bytCmd(1) = contatore
                    bytCmd(5) = CByte(bytCmd.Length - 6)
                Case Protocollo.ModbusRTU
                    ReDim bytCmd(7)
                    startIndex = Nothing
            End Select

            bytCmd(startIndex) = indirizzoSlave
            ' Read codes: input coil → 02, input register → 04, output coil → 01, output register
            ' → 03.
            bytCmd(startIndex + 1) = codiceFunzione(tipo)
            bytTmp = GetBytes(CType(CShort(indirizzo) - 1, Int16))
            Array.Reverse(bytTmp)
            bytTmp.CopyTo(bytCmd, startIndex + 2)
            ' The product is a Short, so a quantity above 32767 throws an OverflowException.
            bytTmp = GetBytes(unitPerTipoDato(tipoDati) * CShort(numValori))
            Array.Reverse(bytTmp)
            bytTmp.CopyTo(bytCmd, startIndex + 4)

            ' TCP frames carry no checksum, so only RTU gets a trailer.
            Select Case protocollo
                Case Protocollo.ModbusTCP
                Case Protocollo.ModbusRTU
                    CRC(bytCmd, bytCmd.Length - 2).CopyTo(bytCmd, bytCmd.Length - 2)
            End Select

            If Config.IsDebug Then
                Config.Log.WriteDati(String.Concat("=> ", BitConverter.ToString(bytCmd)))
            End If

            Return bytCmd

        End Function

        ''' <summary>
        ''' Decodes the data area of a read response into numValori values: numbers for register
        ''' reads, Booleans for coil and input-status reads. The response must already have passed
        ''' CodiceDiErrore, because the data is taken at a fixed offset. That offset is 9 for TCP (6
        ''' header bytes, unit, function, byte count) and 3 for RTU (slave, function, byte count).
        ''' </summary>
        Public Function ValoreVariabile(ByVal protocollo As Protocollo, _
                            ByVal bytRisposta() As Byte, _
                            ByVal tipo As TipoVariabiliModbus, _
                            ByVal indirizzo As Integer, _
                            ByVal numValori As Integer, _
                            ByVal tipoDati As TipoDiDati) As Object()

            ' With numValori 0 this is an empty array, and both branches then copy nothing and
            ' return it.
            Dim risultato(numValori - 1) As Object 'Retrun function
            Dim i, indiceCorrenteBytValore, indiceCorrenteBitsValore As Integer
            Dim bytTmp() As Byte

            Select Case codiceFunzione(tipo)
                Case CodiciFunzione.Read_Holding_Registers, CodiciFunzione.Read_Input_Registers
                    ' The byte count of the register data, e.g. 2 REAL values give 2 × 32 / 8 = 8
                    ' bytes. A response shorter than offset + count makes Array.Copy throw.
                    Dim ContLenTotale As Integer = CInt(numValori * numeroBit(tipoDati) / 8)
                    ReDim bytTmp(ContLenTotale - 1)
                    Select Case protocollo
                        Case Protocollo.ModbusTCP
                            Array.Copy(bytRisposta, 9, bytTmp, 0, ContLenTotale)
                        Case Protocollo.ModbusRTU
                            Array.Copy(bytRisposta, 3, bytTmp, 0, ContLenTotale)
                    End Select
                    ' Reversing the whole buffer turns each big-endian value into BitConverter's
                    ' little-endian order, but it also reverses the order of the values, so value
                    ' 0 ends up at the end of the buffer.
                    Array.Reverse(bytTmp)
                    For i = 0 To numValori - 1
                        ' Compensates for the reversal: with 8 bytes of REAL, i = 0 reads from 8 -
                        ' 4 - 0 = 4 and i = 1 from 0. Bytes 4-7 of the reversed buffer are the
                        ' original bytes 3,2,1,0, that is, the first value.
                        indiceCorrenteBytValore = ContLenTotale - unitPerTipoDato(tipoDati) * 2 - i * unitPerTipoDato(tipoDati) * 2
                        Select Case tipoDati
                            Case TipoDiDati.INT
                                risultato(i) = ToInt16(bytTmp, indiceCorrenteBytValore)
                            Case TipoDiDati.UINT
                                risultato(i) = ToUInt16(bytTmp, indiceCorrenteBytValore)
                            Case TipoDiDati.DINT, TipoDiDati.UDINT
                                risultato(i) = ToInt32(bytTmp, indiceCorrenteBytValore)
                            Case TipoDiDati.REAL
                                risultato(i) = ToSingle(bytTmp, indiceCorrenteBytValore)
                            Case TipoDiDati.DOUBLE33
                                risultato(i) = ToDouble(bytTmp, indiceCorrenteBytValore)
                        End Select
                    Next

                Case CodiciFunzione.Read_Coil_Status, CodiciFunzione.Read_Input_Status
                    ' Coil data arrives in whole bytes, so the count is rounded up to a multiple
                    ' of 8, e.g. 10 coils → 16 bits → 2 bytes with BOOL's 1 bit per value.
                    ' risultato keeps the caller's original count.
                    numValori = ceilingModulo(8, numValori)
                    Dim ContLenTotale As Integer = (numValori * numeroBit(tipoDati)) \ 8
                    ReDim bytTmp(ContLenTotale - 1)
                    Select Case protocollo
                        Case Protocollo.ModbusTCP
                            Array.Copy(bytRisposta, 9, bytTmp, 0, ContLenTotale)
                        Case Protocollo.ModbusRTU
                            Array.Copy(bytRisposta, 3, bytTmp, 0, ContLenTotale)
                    End Select
                    For i = 0 To risultato.Length - 1
                        ' Coils are packed lowest bit first: coil i sits in byte i \ 8 at bit i
                        ' Mod 8, so coil 9 is tested against mask 2 in byte 1.
                        indiceCorrenteBytValore = i \ 8
                        indiceCorrenteBitsValore = i Mod 8
                        risultato(i) = CBool(bytTmp(indiceCorrenteBytValore) And CByte(2 ^ indiceCorrenteBitsValore))
                    Next

            End Select
            Return risultato

        End Function

        ''' <summary>
        ''' Checks a response and returns True when it is unusable, setting DescrizioneErrore to the
        ''' reason. It runs in three steps, and the first failure wins: the framing check, then the
        ''' Modbus exception flag on the function code. A response too short for the indexed bytes
        ''' raises an IndexOutOfRangeException rather than returning True.
        ''' </summary>
        Public Function CodiceDiErrore(ByVal protocollo As Protocollo, _
                                        ByVal bytRisposta() As Byte) As Boolean
            Dim codiceFunzioneInizio As Integer
            Dim msgDescrizioneErrore As String
            Dim valoreCRC() As Byte
            Dim n As Integer

            If Config.IsDebug Then
                Config.Log.WriteDati(String.Concat("<= ", BitConverter.ToString(bytRisposta)))
            End If
            ' The description is cleared first, so a passing response leaves it empty rather than
            ' holding an earlier message.
            mDescrizioneErrore = String.Empty

            Select Case protocollo
                Case Protocollo.ModbusTCP
                    ' Only the low byte of the TCP length field is compared against the bytes
                    ' after the 6-byte header.
                    If bytRisposta(5) <> CByte(bytRisposta.Length - 6) Then
                        mDescrizioneErrore = "Errore TCPIP: """ & "Numero di byte errato" & """"
                        Return True
                    End If
                Case Protocollo.ModbusRTU
                    n = bytRisposta.Length()
                    ' The CRC is recomputed over all but the last two bytes and compared byte by
                    ' byte with the received trailer, in the order CRC returns them.
                    valoreCRC = CRC(bytRisposta, n - 2)
                    If Not (bytRisposta(n - 2) = valoreCRC(0) And bytRisposta(n - 1) = valoreCRC(1)) Then
                        mDescrizioneErrore = "Errore COM: """ & "CRC errato" & """"
                        Return True
                    End If
            End Select

            Select Case protocollo
                Case Protocollo.ModbusTCP
                    codiceFunzioneInizio = 6
                Case Protocollo.ModbusRTU
                    codiceFunzioneInizio = 0
            End Select

            ' A slave signals an exception by setting the top bit (80 hex) of the echoed function
            ' code, e.g. 83 for a failed 03; the exception code then follows in the next byte.
            If (bytRisposta(codiceFunzioneInizio + 1) And CByte(128)) Then
                Select Case bytRisposta(codiceFunzioneInizio + 2)
                    Case 1
                        msgDescrizioneErrore = "Errore Modbus: """ & "01 - Illegal function" & """"
                    Case 2
                        msgDescrizioneErrore = "Errore Modbus: """ & "02 - Illegal data address" & """"
                    Case 3
                        msgDescrizioneErrore = "Errore Modbus: """ & "03 - Illegal data value" & """"
                    Case 4
                        msgDescrizioneErrore = "Errore Modbus: """ & "04 - Slave Device Failure" & """"
                    Case 5
                        msgDescrizioneErrore = "Errore Modbus: """ & "05 - Acknowledge" & """"
                    Case 6
                        msgDescrizioneErrore = "Errore Modbus: """ & "06 - Slave Device Busy" & """"
                    Case 7
                        msgDescrizioneErrore = "Errore Modbus: """ & "07 - Negative Acknowledge" & """"
                    Case 8
                        msgDescrizioneErrore = "Errore Modbus: """ & "08 - Memory parity error" & """"
                    Case 10
                        msgDescrizioneErrore = "Errore Modbus: """ & "0A - Gateway path unavailable" & """"
                    Case 11
                        msgDescrizioneErrore = "Errore Modbus: """ & "0B - Gateway target device failed to respond" & """"
                    ' Any code without a case of its own, including 9 and anything above 11, falls
                    ' here.
                    Case Else
                        msgDescrizioneErrore = "Errore Modbus: """ & "Errore non conosciuto" & """"
                End Select
                mDescrizioneErrore = msgDescrizioneErrore
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Builds one Read File Record (function 14 hex) request with number sub-requests, one for
        ''' each FileModbus taken from files(startIndex) onward. Each sub-request is 7 bytes:
        ''' reference type 6, then file number, starting record and record length, each a big-endian
        ''' 16-bit value. Its answer must be parsed with ValoreRegistri.
        ''' </summary>
        Public Function ComandoReadFileRecord(ByVal protocollo As Protocollo, _
                                             ByVal indirizzoSlave As Byte, _
                                             ByVal files() As FileModbus, _
                                             ByVal startIndex As Integer, _
                                             ByVal number As Integer, _
                                             Optional ByVal contatore As Byte = 0) As Byte()
            Dim bytCmd() As Byte = Nothing
            Dim i As Integer
            Dim bytTmp() As Byte
            Dim offSetIniziale As Integer
            ' The frame length is 2 + 7n plus 7 for TCP (header, unit, function, byte count) or 3
            ' for RTU (slave, function, byte count, then 2 CRC bytes counted here), e.g. RTU with
            ' 2 files gives 19 bytes.
            Dim frameLen As Integer = 2 + 7 * number

            Try
                Select Case protocollo
                    Case Protocollo.ModbusTCP
                        frameLen += 7
                        ReDim bytCmd(frameLen - 1)
                        offSetIniziale = 6
                        bytCmd(1) = contatore
                        bytCmd(5) = CByte(bytCmd.Length - 6)
                    Case Protocollo.ModbusRTU
                        frameLen += 3
                        ReDim bytCmd(frameLen - 1)
                        offSetIniziale = Nothing
                End Select


                bytCmd(offSetIniziale) = indirizzoSlave
                bytCmd(offSetIniziale + 1) = &H14
                ' The byte count covers only the sub-requests; CByte throws an OverflowException
                ' for more than 36 files, because 7 × 37 exceeds 255.
                bytCmd(offSetIniziale + 2) = CByte(7 * number)

                For i = 0 To number - 1
                    ' Sub-request i starts at offset + 3 + 7i, with its fields at +4, +6 and +8
                    ' after the reference type.
                    bytCmd(offSetIniziale + 3 + 7 * i) = &H6
                    ' files must hold at least startIndex + number entries, or indexing throws.
                    ' File, Record and Length must each fit in Int16.
                    bytTmp = GetBytes(CType(files(startIndex + i).File, Int16))
                    Array.Reverse(bytTmp)
                    bytTmp.CopyTo(bytCmd, offSetIniziale + 4 + 7 * i)
                    bytTmp = GetBytes(CType(files(startIndex + i).Record, Int16))
                    Array.Reverse(bytTmp)
                    bytTmp.CopyTo(bytCmd, offSetIniziale + 6 + 7 * i)
                    bytTmp = GetBytes(CType(files(startIndex + i).Length, Int16))
                    Array.Reverse(bytTmp)
                    bytTmp.CopyTo(bytCmd, offSetIniziale + 8 + 7 * i)
                Next

                Select Case protocollo
                    Case Protocollo.ModbusTCP
                    Case Protocollo.ModbusRTU
                        CRC(bytCmd, bytCmd.Length - 2).CopyTo(bytCmd, bytCmd.Length - 2)
                End Select

                Return bytCmd
            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Fills number FileModbus objects from the response to a ComandoReadFileRecord request.
        ''' Each sub-response begins with a length byte and a reference-type byte, which are
        ''' skipped, then holds Length big-endian registers. Each file receives both the raw bytes
        ''' in Bytes and the decoded Int16 values in its Registers.
        ''' </summary>
        Public Sub ValoreRegistri(ByVal protocollo As Protocollo, _
                                  ByVal files() As FileModbus, _
                                  ByVal startIndex As Integer, _
                                  ByVal number As Integer, _
                                  ByVal bytRisposta() As Byte)
            Dim i, j As Integer
            Dim offsetIn As Integer = 0
            Dim bytTmp(1) As Byte
            Try

                Select Case protocollo
                    Case Protocollo.ModbusTCP
                        ' The data starts after the common header: 9 bytes for TCP, 3 for RTU
                        ' (slave, function, total byte count).
                        offsetIn += 9
                    Case Protocollo.ModbusRTU
                        offsetIn += 3
                End Select
                For i = 0 To number - 1
                    ' Skipped before every file, because each file has its own sub-response
                    ' header. For RTU, the first file's data begins at 3 + 2 = 5.
                    offsetIn += 2
                    ' The raw copy does not advance offsetIn; the register loop below reads the
                    ' same bytes again and is what moves past them.
                    Array.Copy(bytRisposta, offsetIn, files(startIndex + i).Bytes, 0, files(startIndex + i).Length * 2)
                    For j = 0 To files(startIndex + i).Length - 1
                        Array.Copy(bytRisposta, offsetIn, bytTmp, 0, 2)
                        Array.Reverse(bytTmp)
                        ' Registers(j) must exist for every j below Length, as the FileModbus
                        ' constructor provides.
                        files(startIndex + i).Registers(j).Valore = BitConverter.ToInt16(bytTmp, 0)
                        offsetIn += 2
                    Next
                Next
            Catch ex As Exception
                Throw ex
            End Try
        End Sub

        ''' <summary>
        ''' Builds a Read File Record request with a single sub-request. File and starting record
        ''' come from files(startIndex), and the record length is that file's Length × number, so
        ''' several files are read as one contiguous block. RTU frames are 12 bytes, and TCP frames
        ''' are 16 bytes with a length byte of 10. Its answer must be parsed with ValoreRegistri2.
        ''' </summary>
        Public Function ComandoReadFileRecord2(ByVal protocollo As Protocollo, _
                                              ByVal indirizzoSlave As Byte, _
                                              ByVal files() As FileModbus, _
                                              ByVal startIndex As Integer, _
                                              ByVal number As Integer, _
                                              Optional ByVal contatore As Byte = 0) As Byte()
            Dim bytCmd() As Byte = Nothing
            Dim bytTmp() As Byte
            Dim offSet As Integer
            Dim frameLen As Integer = 9
            Try
                Select Case protocollo
                    Case Protocollo.ModbusTCP
                        frameLen += 7
                        ReDim bytCmd(frameLen - 1)
                        offSet = 6
                        bytCmd(1) = contatore
                        bytCmd(5) = CByte(bytCmd.Length - 6)
                    Case Protocollo.ModbusRTU
                        frameLen += 3
                        ReDim bytCmd(frameLen - 1)
                        offSet = 0
                End Select


                bytCmd(offSet) = indirizzoSlave
                bytCmd(offSet + 1) = &H14
                ' The byte count is fixed at 7 because exactly one sub-request follows.
                bytCmd(offSet + 2) = 7
                bytCmd(offSet + 3) = &H6
                bytTmp = GetBytes(CType(files(startIndex).File, Int16))
                Array.Reverse(bytTmp)
                bytTmp.CopyTo(bytCmd, offSet + 4)
                bytTmp = GetBytes(CType(files(startIndex).Record, Int16))
                Array.Reverse(bytTmp)
                bytTmp.CopyTo(bytCmd, offSet + 6)
                ' Example: a Length of 4 and 3 files requests 12 records. CType throws if the
                ' product leaves the Int16 range.
                bytTmp = GetBytes(CType(files(startIndex).Length * number, Int16))
                Array.Reverse(bytTmp)
                bytTmp.CopyTo(bytCmd, offSet + 8)

                Select Case protocollo
                    Case Protocollo.ModbusTCP
                    Case Protocollo.ModbusRTU
                        CRC(bytCmd, bytCmd.Length - 2).CopyTo(bytCmd, bytCmd.Length - 2)
                End Select

                Return bytCmd
            Catch ex As Exception
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Parses the response to ComandoReadFileRecord2: one sub-response header is skipped, then
        ''' the block is split across the files in order, each taking its own Length × 2 bytes. The
        ''' split matches the request only when every file in the range has the same Length as
        ''' files(startIndex). With 3 files of Length 4 over RTU, the files take bytes 5-12, 13-20
        ''' and 21-28.
        ''' </summary>
        Public Sub ValoreRegistri2(ByVal protocollo As Protocollo, _
                                  ByVal files() As FileModbus, _
                                  ByVal startIndex As Integer, _
                                  ByVal number As Integer, _
                                  ByVal bytRisposta() As Byte)
            Dim i, j As Integer
            Dim offsetIn As Integer = 0
            Dim bytTmp(1) As Byte
            Select Case protocollo
                Case Protocollo.ModbusTCP
                    offsetIn += 9
                Case Protocollo.ModbusRTU
                    offsetIn += 3
            End Select
            ' Unlike ValoreRegistri, this header skip happens once, before the loop, matching the
            ' single sub-request.
            offsetIn += 2
            For i = 0 To number - 1
                Array.Copy(bytRisposta, offsetIn, files(startIndex + i).Bytes, 0, files(startIndex + i).Length * 2)
                For j = 0 To files(startIndex + i).Length - 1
                    Array.Copy(bytRisposta, offsetIn, bytTmp, 0, 2) 'Inverto il valore
                    Array.Reverse(bytTmp)
                    files(startIndex + i).Registers(j).Valore = BitConverter.ToInt16(bytTmp, 0)
                    offsetIn += 2
                Next
            Next
        End Sub

        ''' <summary>
        ''' One file-record target: the file and record numbers and register count used to build
        ''' requests, plus buffers that the parsers fill. The constructor pre-creates Length
        ''' output-register entries, Indirizzo 0 to Length - 1, and a byte buffer of Length × 2,
        ''' which the parsers index directly.
        ''' </summary>
        Public Class FileModbus
            Private mFile As Integer
            Private mRecord As Integer
            Private mLength As Integer
            Private mRegisters As Registri
            Private mBytes() As Byte

            Public Sub New(ByVal file As Integer, ByVal record As Integer, ByVal length As Integer)
                mFile = file
                mRecord = record
                mLength = length
                mRegisters = New Registri
                Dim r As Registro
                For i As Integer = 0 To mLength - 1
                    r = New Registro
                    r.Tipo = TipoVariabiliModbus.modbusOutputRegister
                    r.Indirizzo = i
                    mRegisters.Add(r)
                Next
                ' With a Length of 0 this yields an empty buffer and no registers.
                ReDim mBytes(mLength * 2 - 1)
            End Sub
            Public ReadOnly Property File() As Integer
                Get
                    Return mFile
                End Get
            End Property
            Public ReadOnly Property Record() As Integer
                Get
                    Return mRecord
                End Get
            End Property
            Public ReadOnly Property Length() As Integer
                Get
                    Return mLength
                End Get
            End Property
            Public ReadOnly Property Registers() As Registri
                Get
                    Return mRegisters
                End Get
            End Property
            ''' <summary>
            ''' Replacing Bytes with a shorter array makes the parsers' Array.Copy throw, since they
            ''' always copy Length × 2 bytes into it.
            ''' </summary>
            Public Property Bytes() As Byte()
                Get
                    Return mBytes
                End Get
                Set(ByVal value() As Byte)
                    mBytes = value
                End Set
            End Property
        End Class
    End Module
End Namespace

' Exposes a module's register image, indexed by NReg, as typed properties over the inherited
' Registri. Many registers pack several fields: address with parity, baud rate with delay, the
' digit model with four flags, two decimal-point codes in nibbles, and output type with a
' direction bit. Setters that write one of these fields mask out or add back the others.
' Two-register integers are rebuilt from their _H/_L pairs with the low word passed first. The
' clamped getters never report a value outside their accepted range, even when the register holds
' one. Shared functions turn a TipoDisplay into digit counts and display limits, and GetScalatura
' offers LO_D/HI_D as the scale for variable 14.
Namespace Moduli
Public Class S311D
    Inherits Modulo

    Public Enum NReg
        MACHINE_ID = 0
        FW_CODE = 1
        TYPE_INPT_AVI = 2
        HI_D_H = 3
        HI_D_L = 4
        LO_D_H = 5
        LO_D_L = 6
        DP_V_I_T = 7
        HI_F_H = 8
        HI_F_L = 9
        SET1_H = 10
        SET1_L = 11
        HYS1_H = 12
        HYS1_L = 13
        SET2_H = 14
        SET2_L = 15
        HYS2_H = 16
        HYS2_L = 17
        TYP_AL1_TYP_AL2 = 18
        HI_T_H = 19
        HI_T_L = 20
        LO_T_H = 21
        LO_T_L = 22
        CONTRAST = 23
        PASSWORD = 24
        RLY1_RLY2 = 25
        F_TYPE_OUT_FILTER = 26
        RATIO = 27
        ADDR = 28
        BAUDR = 29
        MODEL_DIGIT = 30
        FREQ_IST_H = 31
        FREQ_IST_L = 32
        TOT_H = 33
        TOT_L = 34
        FREQ_H = 35
        FREQ_L = 36
        STATUS = 37
        COMMAND = 38
    End Enum

    ''' <summary>
    ''' The values match what Cifre stores and returns: 0 to 3 for 4, 6, 8 and 11 digits.
    ''' </summary>
    Public Enum TipoDisplay As Short
        Cifre_4 = 0
        Cifre_6 = 1
        Cifre_8 = 2
        Cifre_11 = 3
    End Enum

    Public Const CMD_RESET As UShort = 49568
    Public Const CMD_PASSWORD As UShort = 171

    ''' <summary>
    ''' The address is the high byte of ADDR; parity and other bits share its low byte.
    ''' </summary>
    Public Overrides Property IndirizzoReg() As Integer
        Get
            Return Registri(NReg.ADDR).HiByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.ADDR).HiByte = value
        End Set
    End Property
    ''' <summary>
    ''' Parity is the low two bits of the ADDR low byte, and the setter keeps the bits above them.
    ''' With a low byte of 14, old is 3, and writing 1 gives 1 + 12 = 13, which reads back as 13 Mod
    ''' 4 = 1. Value is added unmasked, so it must be 0 to 3 or it carries into the kept bits.
    ''' </summary>
    Public Property Parità() As Integer
        Get
            Return Registri(NReg.ADDR).LoByte Mod 4
        End Get
        Set(ByVal value As Integer)
            Dim old As Integer = Registri(NReg.ADDR).LoByte \ 4
            Registri(NReg.ADDR).LoByte = value + (4 * old)
        End Set
    End Property
    Public Overrides Property BaudRate() As Integer
        Get
            Return Registri(NReg.BAUDR).HiByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.BAUDR).HiByte = value
        End Set
    End Property
    ''' <summary>
    ''' The delay is the low byte of BAUDR; BaudRate uses the high byte.
    ''' </summary>
    Public Property RitardoComunicazione() As Integer
        Get
            Return Registri(NReg.BAUDR).LoByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.BAUDR).LoByte = CULng(value)
        End Set
    End Property
    ''' <summary>
    ''' Decoded from MODEL_DIGIT. If the low nibble of the high byte is zero, the low byte holds the
    ''' digit count: 4, 6 or 8 give 0, 1 or 2, and anything else gives 0. Any nonzero nibble gives
    ''' 3. A register of &amp;H0106 reads as 3, and &amp;H0006 reads as 1.
    ''' </summary>
    Public Property Cifre() As Short
        Get
            Dim lo As Byte = Registri(NReg.MODEL_DIGIT).LoByte
            Dim hi As Byte = Registri(NReg.MODEL_DIGIT).HiByte And &HF
            If hi = 0 Then
                Select Case lo
                    Case 4
                        Return 0
                    Case 6
                        Return 1
                    Case 8
                        Return 2
                    Case Else
                        Return 0
                End Select
            End If
            Return 3
        End Get
        Set(ByVal Value As Short)
            ' Out-of-range codes fall back to 0. Only bits 8 to 11 are cleared, so flag bits 12 to
            ' 15, used by the properties below, are not touched. Code 3 is stored as low byte 0
            ' plus bit 8, which the getter reads back as 3.
            If Value < 0 OrElse Value > 3 Then Value = 0
            Registri(NReg.MODEL_DIGIT).Bit(8) = False
            Registri(NReg.MODEL_DIGIT).Bit(9) = False
            Registri(NReg.MODEL_DIGIT).Bit(10) = False
            Registri(NReg.MODEL_DIGIT).Bit(11) = False
            Select Case Value
                Case 0
                    Registri(NReg.MODEL_DIGIT).LoByte = 4
                Case 1
                    Registri(NReg.MODEL_DIGIT).LoByte = 6
                Case 2
                    Registri(NReg.MODEL_DIGIT).LoByte = 8
                Case 3
                    Registri(NReg.MODEL_DIGIT).LoByte = 0
                    Registri(NReg.MODEL_DIGIT).Bit(8) = True
            End Select
        End Set
    End Property
    Public Property IsViewIntegral() As Boolean
        Get
            Return Registri(NReg.MODEL_DIGIT).Bit(15)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.MODEL_DIGIT).Bit(15) = value
        End Set
    End Property
    Public Property IsAzzeramentoBloccato() As Boolean
        Get
            Return Registri(NReg.MODEL_DIGIT).Bit(14)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.MODEL_DIGIT).Bit(14) = value
        End Set
    End Property
    ''' <summary>
    ''' Inverted sense: a clear bit 12 means True, and the setter stores the negation. IsIntegratore
    ''' does the same with bit 13.
    ''' </summary>
    Public Property IsIstantaneo() As Boolean
        Get
            Return Not Registri(NReg.MODEL_DIGIT).Bit(12)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.MODEL_DIGIT).Bit(12) = Not value
        End Set
    End Property
    Public Property IsIntegratore() As Boolean
        Get
            Return Not Registri(NReg.MODEL_DIGIT).Bit(13)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.MODEL_DIGIT).Bit(13) = Not value
        End Set
    End Property
    ''' <summary>
    ''' Cifre_11 falls into Case Else here and yields 4, whereas NumeroCifreInt returns 7 for it.
    ''' </summary>
    Public Shared Function NumeroCifre(ByVal val As TipoDisplay) As Integer
        Select Case val
            Case TipoDisplay.Cifre_6
                Return 6
            Case TipoDisplay.Cifre_8
                Return 8
            Case Else
                Return 4
        End Select
    End Function
    Public Shared Function NumeroCifreInt(ByVal val As TipoDisplay) As Integer
        Select Case val
            Case TipoDisplay.Cifre_6
                Return 6
            Case TipoDisplay.Cifre_8
                Return 8
            Case TipoDisplay.Cifre_11
                Return 7
            Case Else
                Return 4
        End Select
    End Function
    ''' <summary>
    ''' Limits per display: 6 digits give -199999 to 999999, and 8 digits give -19999999 to
    ''' 99999999. Both 4 digits and Cifre_11 take the Else bounds of -1999 and 9999.
    ''' </summary>
    Public Shared Function ValoreMinimo(ByVal val As TipoDisplay) As Integer
        Select Case val
            Case TipoDisplay.Cifre_6
                Return -199999
            Case TipoDisplay.Cifre_8
                Return -19999999
            Case Else
                Return -1999
        End Select
    End Function
    Public Shared Function ValoreMassimo(ByVal val As TipoDisplay) As Integer
        Select Case val
            Case TipoDisplay.Cifre_6
                Return 999999
            Case TipoDisplay.Cifre_8
                Return 99999999
            Case Else
                Return 9999
        End Select
    End Function
    ''' <summary>
    ''' The input type is the TYPE_INPT_AVI high byte. Anything outside 1 to 10 becomes 3 on both
    ''' read and write, rather than being clamped to the nearest end, so a raw 0 or 12 reads as 3.
    ''' </summary>
    Public Property TipoIngresso() As Integer
        Get
            Dim val As Integer = Registri(NReg.TYPE_INPT_AVI).HiByte
            If val < 1 OrElse val > 10 Then val = 3
            Return val
        End Get
        Set(ByVal Value As Integer)
            If Value < 1 OrElse Value > 10 Then Value = 3
            Registri(NReg.TYPE_INPT_AVI).HiByte = Value
        End Set
    End Property
    ''' <summary>
    ''' The sample count is the low byte of the same register. Outside 1 to 10 it becomes 1 both
    ''' ways.
    ''' </summary>
    Public Property NumeroCampioniMedia() As Integer
        Get
            Dim val As Integer = Registri(NReg.TYPE_INPT_AVI).LoByte
            If val < 1 OrElse val > 10 Then val = 1
            Return val
        End Get
        Set(ByVal Value As Integer)
            If Value < 1 OrElse Value > 10 Then Value = 1
            Registri(NReg.TYPE_INPT_AVI).LoByte = Value
        End Set
    End Property
    ''' <summary>
    ''' Each _H/_L pair forms one Integer. The getter passes the _L value first and _H second, and
    ''' the setter writes LoShort to _L and HiShort to _H. Every pair getter in this class uses the
    ''' same order.
    ''' </summary>
    Public Property HI_D() As Integer
        Get
            Return Landador.Utils.Converter.Shorts_To_Integer(Registri(NReg.HI_D_L).Valore, Registri(NReg.HI_D_H).Valore)
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.HI_D_L).Valore = Landador.Utils.Converter.LoShort(Value)
            Registri(NReg.HI_D_H).Valore = Landador.Utils.Converter.HiShort(Value)
        End Set
    End Property
    Public Property LO_D() As Integer
        Get
            Return Landador.Utils.Converter.Shorts_To_Integer(Registri(NReg.LO_D_L).Valore, Registri(NReg.LO_D_H).Valore)
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.LO_D_L).Valore = Landador.Utils.Converter.LoShort(Value)
            Registri(NReg.LO_D_H).Valore = Landador.Utils.Converter.HiShort(Value)
        End Set
    End Property
    Public Property DecimalPointD() As Integer
        ' i bit 8-9-10 
        ' 0= nessun punto decimale
        ' 1= 1 decimale
        ' 2= 2 decimali
        ' 3= 3 decimali
        ' 4= 4 decimali
        ' 5= 5 decimali
        ' 6= 6 decimali
        ' 7= 7 decimali
        Get
            ' The whole high byte is clamped to 0..7 at both ends, so a raw 9 reads as 7.
            Dim val As Integer = Registri(NReg.DP_V_I_T).HiByte
            If val < 0 Then val = 0
            If val > 7 Then val = 7
            Return val
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then Value = 0
            If Value > 7 Then Value = 7
            Registri(NReg.DP_V_I_T).HiByte = Value
        End Set
    End Property
    Public Property DecimalPointTot() As Integer
        ' 0= nessun punto decimale
        ' 1= 1 decimale
        ' 2= 2 decimali
        ' 3= 3 decimali
        ' 4= 4 decimali
        ' 5= 5 decimali
        ' 6= 6 decimali
        ' 7= 7 decimali
        Get
            Dim val As Integer = Registri(NReg.DP_V_I_T).LoByte And &HF
            If val < 0 Then val = 0
            If val > 7 Then val = 7
            Return val
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then Value = 0
            If Value > 7 Then Value = 7
            ' Keeps the high nibble, which belongs to DecimalPointHiF. With a low byte of &H35,
            ' writing 2 gives &H30 + 2 = &H32.
            Dim old As Integer = Registri(NReg.DP_V_I_T).LoByte And &HF0
            Registri(NReg.DP_V_I_T).LoByte = old + Value
        End Set
    End Property

    Public Property DecimalPointHiF() As Integer
        Get
            ' The high nibble of the same low byte: &H32 reads as 3.
            Dim val As Integer = Registri(NReg.DP_V_I_T).LoByte >> 4
            If val < 0 Then val = 0
            If val > 7 Then val = 7
            Return val
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then Value = 0
            If Value > 7 Then Value = 7
            ' Keeps the low nibble used by DecimalPointTot. From &H32, writing 5 gives &H02 + &H50
            ' = &H52, and DecimalPointTot still reads 2.
            Dim old As Integer = Registri(NReg.DP_V_I_T).LoByte And &HF
            Registri(NReg.DP_V_I_T).LoByte = old + (Value << 4)
        End Set
    End Property
    Public Property HI_F() As Integer
        Get
            Return Landador.Utils.Converter.Shorts_To_Integer(Registri(NReg.HI_F_L).Valore, Registri(NReg.HI_F_H).Valore)
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.HI_F_L).Valore = Landador.Utils.Converter.LoShort(Value)
            Registri(NReg.HI_F_H).Valore = Landador.Utils.Converter.HiShort(Value)
        End Set
    End Property
    Public Property SogliaAllarme1() As Integer
        Get
            Return Landador.Utils.Converter.Shorts_To_Integer(Registri(NReg.SET1_L).Valore, Registri(NReg.SET1_H).Valore)
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.SET1_L).Valore = Landador.Utils.Converter.LoShort(Value)
            Registri(NReg.SET1_H).Valore = Landador.Utils.Converter.HiShort(Value)
        End Set
    End Property
    Public Property IsteresiAllarme1() As Integer
        Get
            Return Landador.Utils.Converter.Shorts_To_Integer(Registri(NReg.HYS1_L).Valore, Registri(NReg.HYS1_H).Valore)
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.HYS1_L).Valore = Landador.Utils.Converter.LoShort(Value)
            Registri(NReg.HYS1_H).Valore = Landador.Utils.Converter.HiShort(Value)
        End Set
    End Property
    Public Property SogliaAllarme2() As Integer
        Get
            Return Landador.Utils.Converter.Shorts_To_Integer(Registri(NReg.SET2_L).Valore, Registri(NReg.SET2_H).Valore)
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.SET2_L).Valore = Landador.Utils.Converter.LoShort(Value)
            Registri(NReg.SET2_H).Valore = Landador.Utils.Converter.HiShort(Value)
        End Set
    End Property
    Public Property IsteresiAllarme2() As Integer
        Get
            Return Landador.Utils.Converter.Shorts_To_Integer(Registri(NReg.HYS2_L).Valore, Registri(NReg.HYS2_H).Valore)
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.HYS2_L).Valore = Landador.Utils.Converter.LoShort(Value)
            Registri(NReg.HYS2_H).Valore = Landador.Utils.Converter.HiShort(Value)
        End Set
    End Property
    ''' <summary>
    ''' Both alarm types share TYP_AL1_TYP_AL2, alarm 1 in the high byte and alarm 2 in the low
    ''' byte. Each is clamped to 0..4 on read and write.
    ''' </summary>
    Public Property TipoAllarme1() As Integer
        Get
            Dim val As Integer = Registri(NReg.TYP_AL1_TYP_AL2).HiByte
            If val < 0 Then val = 0
            If val > 4 Then val = 4
            Return val
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then Value = 0
            If Value > 4 Then Value = 4
            Registri(NReg.TYP_AL1_TYP_AL2).HiByte = Value
        End Set
    End Property
    Public Property TipoAllarme2() As Integer
        '0 - uscita non associata all'allarme
        '1 - allarme di max superato
        '2 - allarme di min non superato
        '3 - allarme rate di max
        '4 - allarme rate di min
        Get
            Dim val As Integer = Registri(NReg.TYP_AL1_TYP_AL2).LoByte
            If val < 0 Then val = 0
            If val > 4 Then val = 4
            Return val
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then Value = 0
            If Value > 4 Then Value = 4
            Registri(NReg.TYP_AL1_TYP_AL2).LoByte = Value
        End Set
    End Property
    Public Property HI_T() As Integer
        Get
            Return Landador.Utils.Converter.Shorts_To_Integer(Registri(NReg.HI_T_L).Valore, Registri(NReg.HI_T_H).Valore)
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.HI_T_L).Valore = Landador.Utils.Converter.LoShort(Value)
            Registri(NReg.HI_T_H).Valore = Landador.Utils.Converter.HiShort(Value)
        End Set
    End Property
    Public Property LO_T() As Integer
        Get
            Return Landador.Utils.Converter.Shorts_To_Integer(Registri(NReg.LO_T_L).Valore, Registri(NReg.LO_T_H).Valore)
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.LO_T_L).Valore = Landador.Utils.Converter.LoShort(Value)
            Registri(NReg.LO_T_H).Valore = Landador.Utils.Converter.HiShort(Value)
        End Set
    End Property
    ''' <summary>
    ''' Clamped to 1..20 both ways. The clamp runs before CShort, so the narrowing cannot overflow.
    ''' </summary>
    Public Property Contrasto() As Integer
        Get
            Dim val As Integer = Registri(NReg.CONTRAST).Valore
            If val < 1 Then val = 1
            If val > 20 Then val = 20
            Return val
        End Get
        Set(ByVal Value As Integer)
            If Value < 1 Then Value = 1
            If Value > 20 Then Value = 20
            Registri(NReg.CONTRAST).Valore = CShort(Value)
        End Set
    End Property
    ''' <summary>
    ''' Only the exact value 5477 means no password. Any other content, including 0, reads as True,
    ''' and writing True stores 333.
    ''' </summary>
    Public Property IsPassword() As Boolean
        Get
            Select Case Registri(NReg.PASSWORD).Valore
                ' Quando Password_Out vale 5477 non viene richiesta la password
                Case 5477
                    Return False
                Case Else
                    Return True
            End Select
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Registri(NReg.PASSWORD).Valore = 333
            Else
                Registri(NReg.PASSWORD).Valore = 5477
            End If
        End Set
    End Property
    ''' <summary>
    ''' Relay 1 uses bit 8 (high byte) of RLY1_RLY2, and relay 2 uses bit 0 (low byte).
    ''' </summary>
    Public Property Rele1NC() As Boolean
        Get
            Return Registri(NReg.RLY1_RLY2).Bit(8)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.RLY1_RLY2).Bit(8) = value
        End Set
    End Property
    Public Property Rele2NC() As Boolean
        Get
            Return Registri(NReg.RLY1_RLY2).Bit(0)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.RLY1_RLY2).Bit(0) = value
        End Set
    End Property
    Public Property Filtro() As Integer
        '0 - no filtro
        '1 - filtro 1
        '20 - filtro 20
        Get
            ' The filter level is the low byte of F_TYPE_OUT_FILTER, clamped to 0..20.
            Dim val As Integer = Registri(NReg.F_TYPE_OUT_FILTER).LoByte
            If val < 0 Then val = 0
            If val > 20 Then val = 20
            Return val
        End Get
        Set(ByVal Value As Integer)
            If Value < 0 Then Value = 0
            If Value > 20 Then Value = 20
            Registri(NReg.F_TYPE_OUT_FILTER).LoByte = Value
        End Set
    End Property
    Public Property TipoUscitaRitrasmessa() As Integer
        ' 1= 0...20mA
        ' 2= 4...20mA
        ' 3= 0...5V
        ' 4= 1...5V
        Get
            ' The output type is the low nibble of the high byte, clamped to 1..4.
            Dim val As Integer = Registri(NReg.F_TYPE_OUT_FILTER).HiByte And &HF
            If val < 1 Then val = 1
            If val > 4 Then val = 4
            Return val
        End Get
        Set(ByVal Value As Integer)
            If Value < 1 Then Value = 1
            If Value > 4 Then Value = 4
            ' Keeps the high nibble of the high byte, which holds bit 12 read by IsTotDecremento.
            ' From &H12, writing 4 gives &H10 + 4 = &H14, and the bit survives.
            Dim old As Integer = Registri(NReg.F_TYPE_OUT_FILTER).HiByte And &HF0
            Registri(NReg.F_TYPE_OUT_FILTER).HiByte = old + Value
        End Set
    End Property
    Public Property IsTotDecremento() As Boolean
        Get
            Return Registri(NReg.F_TYPE_OUT_FILTER).Bit(12)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.F_TYPE_OUT_FILTER).Bit(12) = value
        End Set
    End Property
    ''' <summary>
    ''' Clamped to 1..9999 both ways, which also keeps CShort within Short range.
    ''' </summary>
    Public Property Ratio() As Integer
        Get
            Dim val As Integer = Registri(NReg.RATIO).Valore
            If val < 1 Then val = 1
            If val > 9999 Then val = 9999
            Return val
        End Get
        Set(ByVal Value As Integer)
            If Value < 1 Then Value = 1
            If Value > 9999 Then Value = 9999
            Registri(NReg.RATIO).Valore = CShort(Value)
        End Set
    End Property
    ''' <summary>
    ''' The read-only pairs are assembled like HI_D, while FrequenzaFloat builds a Single from
    ''' FREQ_L and FREQ_H in the same order.
    ''' </summary>
    Public ReadOnly Property FrequenzaIstantanea() As Integer
        Get
            Return Landador.Utils.Converter.Shorts_To_Integer(Registri(NReg.FREQ_IST_L).Valore, Registri(NReg.FREQ_IST_H).Valore)
        End Get
    End Property
    Public ReadOnly Property Totalizzatore() As Integer
        Get
            Return Landador.Utils.Converter.Shorts_To_Integer(Registri(NReg.TOT_L).Valore, Registri(NReg.TOT_H).Valore)
        End Get
    End Property
    Public ReadOnly Property FrequenzaFloat() As Single
        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.FREQ_L).Valore, Registri(NReg.FREQ_H).Valore)
        End Get
    End Property
    ''' <summary>
    ''' The status flags are single STATUS bits, in this order below: 0, 1, 3, 5, 6, 7 and 8.
    ''' </summary>
    Public ReadOnly Property ErroreEEPROM() As Boolean
        Get
            Return Registri(NReg.STATUS).Bit(0)
        End Get
    End Property
    Public ReadOnly Property FreqTooHigh() As Boolean
        Get
            Return Registri(NReg.STATUS).Bit(1)
        End Get
    End Property
    Public ReadOnly Property AvariaTotalizzatore() As Boolean
        Get
            Return Registri(NReg.STATUS).Bit(3)
        End Get
    End Property
    Public ReadOnly Property FuoriRangeAlto() As Boolean
        Get
            Return Registri(NReg.STATUS).Bit(5)
        End Get
    End Property
    Public ReadOnly Property PredittoreAttivato() As Boolean
        Get
            Return Registri(NReg.STATUS).Bit(6)
        End Get
    End Property
    Public ReadOnly Property Allarme1() As Boolean
        Get
            Return Registri(NReg.STATUS).Bit(7)
        End Get
    End Property
    Public ReadOnly Property Allarme2() As Boolean
        Get
            Return Registri(NReg.STATUS).Bit(8)
        End Get
    End Property
    ''' <summary>
    ''' Fixed index 38; in NReg that number is COMMAND.
    ''' </summary>
    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            Return 38
        End Get
    End Property
    ''' <summary>
    ''' Returns a new, empty list on each call.
    ''' </summary>
    Public Overrides Function ParametriStampa() As ArrayList
        Dim array As New ArrayList
        Return array
    End Function
    Private Sub readFromIni(ByVal ini As Landador.Configurazione.INI)
        If Not IsNothing(ini) Then
            With ini
                Dim Sezione_OLD As String = .Sezione

                .Sezione = Sezione_OLD
            End With
        End If
    End Sub
    Private Sub writeToIni(ByVal ini As Landador.Configurazione.INI)
        If Not IsNothing(ini) Then
            With ini
                Dim Sezione_OLD As String = .Sezione
                .Sezione = Sezione_OLD
            End With
        End If
    End Sub
    ''' <summary>
    ''' The base load runs first. Then sezione is selected so readFromIni starts in this module's
    ''' section.
    ''' </summary>
    Public Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String, ByVal oldZNET As Boolean)
        MyBase.Carica(ini, sezione, oldZNET)
        ini.Sezione = sezione
        readFromIni(ini)
    End Sub
    ''' <summary>
    ''' Delegates with oldZNET False.
    ''' </summary>
    Public Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
        Me.Carica(ini, sezione, False)
    End Sub
    ''' <summary>
    ''' The base save runs first, then the section is set before writeToIni, in the same order as
    ''' Carica.
    ''' </summary>
    Public Overrides Sub Salva(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
        MyBase.Salva(ini, sezione)
        ini.Sezione = sezione
        writeToIni(ini)
    End Sub
    ''' <summary>
    ''' Only varNumber 14 has a scale here. isOk becomes True, LO_D goes to valIS and HI_D to valFS,
    ''' so LO_D 0 and HI_D 5000 give 0 and 5000. Any other number returns isOk False with both
    ''' bounds 0, so callers must check isOk first.
    ''' </summary>
    Public Overrides Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
        If varNumber = 14 Then
            isOk = True
            valIS = Me.LO_D
            valFS = Me.HI_D
        Else
            isOk = False
            valIS = 0
            valFS = 0
        End If
    End Sub
End Class
End Namespace

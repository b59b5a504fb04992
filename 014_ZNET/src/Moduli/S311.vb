' Exposes the registers of one module type as typed properties, on top of the register array
' inherited from Modulo. Each property reads or writes a high byte, a low byte, a single bit, or a
' pair of 16-bit entries in Registri. Most setters and many getters clamp or replace out-of-range
' values, so callers get values inside a fixed range. Several properties share one register and
' touch only their own byte or bits, so they can be set in any order. Loading and saving run the
' base-class logic first and then select the section, and GetScalatura builds scale endpoints from
' LO_D, HI_D and DecimalPointIst.
Imports Landador.Utils.Converter
Imports ZNET.Moduli
Imports Landador.Configurazione

Namespace Moduli
#Region " S311 "

    ''' <summary>
    ''' Declares no fields of its own: all state lives in the inherited Registri entries, which
    ''' every property below reads or writes.
    ''' </summary>
    Public Class S311
        Inherits Modulo

#Region " Costanti "

        'Comandi
        Public Const CMD_RESET As UShort = &HC1A0US
        Public Const CMD_PASSWORD As UShort = &HABUS

        'Enumeraziione in corrispondenza dei registri 
        Public Enum NReg
            ''' <summary>
            ''' Each member is the index passed to Registri. A 32-bit or float value uses two
            ''' consecutive entries, the _M one first and the _L one right after it. Every getter
            ''' passes the _L entry to the converter first and the _M entry second.
            ''' </summary>
            MACHINE_ID = 0
            FW_CODE = 1

            TYP_INP_CEL_FAHR = 2
            HI_E = 3
            LO_E = 4

            DP_IST_DP_INT = 5
            FILT_TYP1_AL1 = 6
            RLY1_AL1_TYP1_AL2 = 7
            RLY2_AL2_TYP_OUT = 8
            BURN_CONTRAST = 9

            SET1_LONG_M = 10
            SET1_LONG_L = 11
            HYS1_LONG_M = 12
            HYS1_LONG_L = 13
            PASSWORD = 14

            SET2_LONG_M = 15
            SET2_LONG_L = 16
            HYS2_LONG_M = 17
            HYS2_LONG_L = 18

            HI_T_LONG_M = 19
            HI_T_LONG_L = 20
            LO_T_LONG_M = 21
            LO_T_LONG_L = 22

            HI_D_LONG_M = 23
            HI_D_LONG_L = 24
            LO_D_LONG_M = 25
            LO_D_LONG_L = 26

            VALINT_LONG_M = 27
            VALINT_LONG_L = 28

            ADDR = 29
            BAUDR = 30
            MODEL_DIGIT = 31

            RESET_CJOFF = 32
            STATUS = 33

            POTEN_FLOAT_M = 34
            POTEN_FLOAT_L = 35
            DISPL_LONG_M = 36
            DISPL_LONG_L = 37
            mV_CJ_FLOAT_M = 38
            mV_CJ_FLOAT_L = 39
            mV_TC_FL_M = 40
            mV_TC_FL_L = 41
            TEMP_TC_FL_M = 42
            TEMP_TC_FL_L = 43

            TEMP_CJ_SHORT = 44
            Rx_FLOAT_M = 45
            Rx_FLOAT_L = 46
            TEMP_RTD_FL_M = 47
            TEMP_RTD_FL_L = 48
            Rx_short = 49

            INT_FL_M = 50
            INT_FL_L = 51
            mVOLT_FL_M = 52
            mVOLT_FL_L = 53
            mAMPER_FL_M = 54
            mAMPER_FL_L = 55
        End Enum

        'Tipo di display
        Public Enum TipoDisplay As Short
            ''' <summary>
            ''' These codes are the same 0–3 values that Cifre returns and accepts, and that the
            ''' shared limit functions below switch on.
            ''' </summary>
            Cifre_4 = 0
            Cifre_6 = 1
            Cifre_8 = 2
            Cifre_11 = 3
        End Enum

#End Region

#Region " Override Proprietà "

        'Indirizzo esclusivo della macchina
        Public Overrides Property IndirizzoReg() As Integer
            Get
                ' The address sits in the high byte of the ADDR register, and the low byte holds
                ' Parità. CByte throws OverflowException for any value outside 0–255.
                Return Registri(CInt(NReg.ADDR)).HiByte()
            End Get
            Set(ByVal Value As Integer)
                Registri(CInt(NReg.ADDR)).HiByte() = CByte(Value)
            End Set
        End Property


        'Valore Indice Parità 0=None 1=Odd 2=Even
        Public Property Parità() As Integer
            Get
                ' Only the two lowest bits of the ADDR low byte hold the parity index. For
                ' example, a low byte of 29 reads as 29 Mod 4 = 1.
                Return Registri(NReg.ADDR).LoByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                ' Keeps the upper six bits of the low byte and replaces only the lowest two. For
                ' example, with a low byte of 29 and Value 2: high = 7, so 2 + 7*4 = 30 is
                ' written. Values above 3 would carry into the kept bits.
                Dim high As Integer = Registri(NReg.ADDR).LoByte \ 4
                Registri(NReg.ADDR).LoByte = CByte(Value + high * 4)
            End Set
        End Property
        'Override Baud rate 1-30
        Public Overrides Property BaudRate() As Integer
            Get
                ' BAUDR packs two settings: the baud rate in the high byte and
                ' RitardoComunicazione in the low byte. Each setter leaves the other byte
                ' untouched.
                Return Registri(NReg.BAUDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDR).HiByte = CByte(Value)
            End Set
        End Property
        'Ritardo comunicazione
        Public Property RitardoComunicazione() As Integer
            Get
                Return Registri(NReg.BAUDR).LoByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDR).LoByte = CByte(Value)
            End Set
        End Property

        'Cifre visualizzate
        Public Property Cifre() As Short
            Get
                ' The low byte holds the literal digit count (4, 6 or 8), and the low nibble of
                ' the high byte marks the 11-digit case.
                Dim val As Byte = Registri(NReg.MODEL_DIGIT).LoByte
                Dim digitNum As Byte = CByte(Registri(NReg.MODEL_DIGIT).HiByte And &HFUS)
                ' Any nonzero nibble wins over the low byte and yields 3 (Cifre_11). Otherwise
                ' 4→0, 6→1, 8→2, and any other count falls back to 0.
                If digitNum = 0 Then
                    Select Case val
                        Case 4 : Return 0
                        Case 6 : Return 1
                        Case 8 : Return 2
                        Case Else : Return 0
                    End Select
                Else
                    Return 3
                End If
            End Get
            Set(ByVal Value As Short)
                ' Codes outside 0–3 are replaced with 0, so the register always ends up in one of
                ' the four known layouts.
                If Value < 0 OrElse Value > 3 Then Value = 0                        'Surrogazione
                ' Clears bits 8–11 first, so a leftover 11-digit mark cannot override the new low
                ' byte on the next read. Bits 12–15 keep the flag properties below intact.
                Registri(NReg.MODEL_DIGIT)(8) = False
                Registri(NReg.MODEL_DIGIT)(9) = False
                Registri(NReg.MODEL_DIGIT)(10) = False
                Registri(NReg.MODEL_DIGIT)(11) = False
                Select Case Value
                    Case 0 : Registri(NReg.MODEL_DIGIT).LoByte = 4
                    Case 1 : Registri(NReg.MODEL_DIGIT).LoByte = 6
                    Case 2 : Registri(NReg.MODEL_DIGIT).LoByte = 8
                    ' The 11-digit layout stores 0 in the low byte and sets only bit 8. Read back,
                    ' the nibble is nonzero, so the getter returns 3.
                    Case 3
                        Registri(NReg.MODEL_DIGIT).LoByte = 0
                        Registri(NReg.MODEL_DIGIT)(8) = True
                End Select
            End Set
        End Property

        Public Property IsViewIntegral() As Boolean
            Get
                ' Bits 12–15 of MODEL_DIGIT are single flags that the Cifre setter never touches.
                ' Bits 14 and 15 are stored as-is.
                Return Registri(NReg.MODEL_DIGIT)(15)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.MODEL_DIGIT)(15) = Value
            End Set
        End Property

        Public Property IsAzzeramentoBloccato() As Boolean
            Get
                Return Registri(NReg.MODEL_DIGIT)(14)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.MODEL_DIGIT)(14) = Value
            End Set
        End Property

        Public Property IsIstantaneo() As Boolean
            Get
                ' Stored inverted: a cleared bit 12 reads as True, so a register of all zeros
                ' reports this flag as on.
                Return Not Registri(NReg.MODEL_DIGIT)(12)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.MODEL_DIGIT)(12) = Not Value
            End Set
        End Property

        Public Property IsIntegratore() As Boolean
            Get
                ' Also stored inverted, in bit 13: a cleared bit reads as True.
                Return Not Registri(NReg.MODEL_DIGIT)(13)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.MODEL_DIGIT)(13) = Not Value
            End Set
        End Property

#Region "Funzioni per calcolo limites, numeros"

        Public Shared Function NumeroCifreInt(ByVal val As TipoDisplay) As Integer
            ' Maps a display type to a digit count: 1→6, 2→8, 3→7, and anything else→4.
            Select Case CShort(val)
                Case 1
                    Return 6
                Case 2
                    Return 8
                Case 3
                    Return 7
                Case Else
                    Return 4
            End Select
        End Function

        ''' <summary>
        ''' Lower limit by display type: 1→-199999, 2→-19999999, and every other code, including 3,
        ''' →-1999.
        ''' </summary>
        Public Shared Function ValoreMinimo(ByVal val As TipoDisplay) As Integer
            Select Case CShort(val)
                Case 1
                    Return -199999I
                Case 2
                    Return -19999999I
                Case Else
                    Return -1999I
            End Select
        End Function

        ''' <summary>
        ''' Upper limit by display type, with the same grouping as ValoreMinimo: 1→999999,
        ''' 2→99999999, and every other code →9999.
        ''' </summary>
        Public Shared Function ValoreMassimo(ByVal val As TipoDisplay) As Integer
            Select Case CShort(val)
                Case 1
                    Return 999999I
                Case 2
                    Return 99999999I
                Case Else
                    Return 9999I
            End Select
        End Function

#End Region

        'Indicazione abilitazione Password
        Public Property IsPassword() As Boolean
            Get
                ' Reads True for any register content other than 5477, so only that exact value
                ' reads as False. The setter writes one of two fixed values, 333 or 5477.
                Return Registri(NReg.PASSWORD).Valore <> 5477S
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    Registri(NReg.PASSWORD).Valore = 333S
                Else
                    Registri(NReg.PASSWORD).Valore = 5477S
                End If
            End Set
        End Property

#Region " Tipo Ingresso e Temperatura Fahrenheit "

        Public Property TipoIngresso() As Integer
            Get
                ' The input type lives in the high byte of TYP_INP_CEL_FAHR. Anything outside 1–14
                ' is reported as 2.
                Dim val As Integer = Registri(NReg.TYP_INP_CEL_FAHR).HiByte
                If (val < 1 OrElse val > 14) Then val = 2
                Return val
            End Get
            Set(ByVal Value As Integer)
                ' The same substitution applies on write, so an invalid input type is stored as 2
                ' rather than rejected.
                If (value < 1 OrElse value > 14) Then value = 2
                Registri(NReg.TYP_INP_CEL_FAHR).HiByte = CByte(Value)
            End Set
        End Property

        Public Property IsFahrenheit() As Boolean
            Get
                ' Uses bit 0, which belongs to the low byte of the register whose high byte holds
                ' TipoIngresso. Writing one does not change the other.
                Return Registri(NReg.TYP_INP_CEL_FAHR)(0)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.TYP_INP_CEL_FAHR)(0) = value
            End Set
        End Property

#End Region

#Region " HI_E LO_E "

        Public Property HI_E() As Double
            Get
                ' The register stores hundredths. The raw value is clamped to 0–9999 before
                ' dividing, so for example 1234 → 12.34, 12345 → 99.99, and -5 → 0.
                Dim val As Short = Registri(NReg.HI_E).Valore
                If val < 0 Then val = 0
                If val > 9999 Then val = 9999
                Return val / 100.0
            End Get
            Set(ByVal Value As Double)
                If Value < 0 Then Value = 0
                If Value > 99.99 Then Value = 99.99
                ' Clamps to 0–99.99 and scales by 100. CShort rounds to the nearest integer
                ' instead of truncating, so small floating-point errors in Value*100 do not drop a
                ' digit.
                Registri(NReg.HI_E).Valore = CShort(Value * 100.0)
            End Set
        End Property

        ''' <summary>
        ''' Uses the same hundredths encoding and 0–99.99 clamp as HI_E, on its own register.
        ''' </summary>
        Public Property LO_E() As Double
            Get
                Dim val As Short = Registri(NReg.LO_E).Valore
                If val < 0 Then val = 0
                If val > 9999 Then val = 9999
                Return val / 100.0
            End Get
            Set(ByVal Value As Double)
                If Value < 0 Then Value = 0
                If Value > 99.99 Then Value = 99.99
                Registri(NReg.LO_E).Valore = CShort(Value * 100.0)
            End Set
        End Property

#End Region

#Region " DP_IST DP_INT "

        Public Property DecimalPointIst() As Integer
            Get
                ' The two decimal-point positions share one register: the high byte holds this one
                ' and the low byte holds DecimalPointInt. Both are limited to 0–7.
                Dim val As Integer = Registri(NReg.DP_IST_DP_INT).HiByte
                If val < 0 Then val = 0
                If val > 7 Then val = 7
                Return val
            End Get
            Set(ByVal Value As Integer)
                If Value < 0 Then Value = 0
                If Value > 7 Then Value = 7
                Registri(NReg.DP_IST_DP_INT).HiByte = CByte(Value)
            End Set
        End Property

        Public Property DecimalPointInt() As Integer
            Get
                Dim val As Integer = Registri(NReg.DP_IST_DP_INT).LoByte
                If val < 0 Then val = 0
                If val > 7 Then val = 7
                Return val
            End Get
            Set(ByVal Value As Integer)
                If Value < 0 Then Value = 0
                If Value > 7 Then Value = 7
                Registri(NReg.DP_IST_DP_INT).LoByte = CByte(Value)
            End Set
        End Property

#End Region

#Region " FILT TIPO1AL1 "

        Public Property Filtro() As Integer
            Get
                ' The filter value is in the high byte, limited to 0–20, and alarm 1's type is in
                ' the low byte of the same register.
                Dim val As Integer = Registri(NReg.FILT_TYP1_AL1).HiByte
                If val < 0 Then val = 0
                If val > 20 Then val = 20
                Return val
            End Get
            Set(ByVal Value As Integer)
                If Value < 0 Then Value = 0
                If Value > 20 Then Value = 20
                Registri(NReg.FILT_TYP1_AL1).HiByte = CByte(Value)
            End Set
        End Property

        Public Property TipoAllarme1() As Integer
            Get
                ' The alarm type is limited to 0–4 on both read and write.
                Dim val As Integer = Registri(NReg.FILT_TYP1_AL1).LoByte
                If val < 0 Then val = 0
                If val > 4 Then val = 4
                Return val
            End Get
            Set(ByVal Value As Integer)
                If Value < 0 Then Value = 0
                If Value > 4 Then Value = 4
                Registri(NReg.FILT_TYP1_AL1).LoByte = CByte(Value)
            End Set
        End Property

#End Region

#Region " RELE1AL1 TIPO2AL2 "

        Public Property TipoAllarme2() As Integer
            Get
                ' The low byte of RLY1_AL1_TYP1_AL2 holds alarm 2's type (0–4), and bit 8 of the
                ' same register holds Rele1NC.
                Dim val As Integer = Registri(NReg.RLY1_AL1_TYP1_AL2).LoByte
                If val < 0 Then val = 0
                If val > 4 Then val = 4
                Return val
            End Get
            Set(ByVal Value As Integer)
                If Value < 0 Then Value = 0
                If Value > 4 Then Value = 4
                Registri(NReg.RLY1_AL1_TYP1_AL2).LoByte = CByte(Value)
            End Set
        End Property

        Public Property Rele1NC() As Boolean
            Get
                ' Bit 8 is the lowest bit of the high byte here, so toggling it does not disturb
                ' TipoAllarme2 in the low byte.
                Return Registri(NReg.RLY1_AL1_TYP1_AL2)(8)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.RLY1_AL1_TYP1_AL2)(8) = Value
            End Set
        End Property

        Public Property Rele2NC() As Boolean
            Get
                ' Bit 8 of RLY2_AL2_TYP_OUT, whose low byte holds TipoUscitaRitrasmessa.
                Return Registri(NReg.RLY2_AL2_TYP_OUT)(8)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.RLY2_AL2_TYP_OUT)(8) = Value
            End Set
        End Property

#End Region

#Region " RELE2AL2 TIPO USCITA "

        Public Property TipoUscitaRitrasmessa() As Integer
            Get
                ' The output type is limited to 1–4, so a zero in the register reads as 1.
                Dim val As Integer = Registri(NReg.RLY2_AL2_TYP_OUT).LoByte
                If val < 1 Then val = 1
                If val > 4 Then val = 4
                Return val
            End Get
            Set(ByVal Value As Integer)
                If Value < 1 Then Value = 1
                If Value > 4 Then Value = 4
                Registri(NReg.RLY2_AL2_TYP_OUT).LoByte = CByte(Value)
            End Set
        End Property

#End Region

#Region " Burn Detect Contrasto Display "

        Public Property BurnOutIS() As Boolean
            Get
                ' Bit 8 of BURN_CONTRAST, beside the contrast level stored in the low byte.
                Return Registri(NReg.BURN_CONTRAST)(8)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.BURN_CONTRAST)(8) = Value
            End Set
        End Property

        Public Property Contrasto() As Integer
            Get
                ' Contrast is limited to 1–20, so a zero register reads as 1.
                Dim val As Integer = Registri(NReg.BURN_CONTRAST).LoByte
                If val < 1 Then val = 1
                If val > 20 Then val = 20
                Return val
            End Get
            Set(ByVal Value As Integer)
                If Value < 1 Then Value = 1
                If Value > 20 Then Value = 20
                Registri(NReg.BURN_CONTRAST).LoByte = CByte(Value)
            End Set
        End Property

#End Region

#Region " SET1 HYS1 "

        Public Property SogliaAllarme1() As Integer
            Get
                ' Each 32-bit setting is split over an _M/_L register pair. The _L entry is passed
                ' first and _M second, the same order used for every pair in this class.
                Return Shorts_To_Integer(Registri(NReg.SET1_LONG_L).Valore, Registri(NReg.SET1_LONG_M).Valore)
            End Get
            Set(ByVal Value As Integer)
                ' The setter mirrors the getter: LoShort goes to the _L register and HiShort to
                ' the _M register, so both halves are always written together.
                Registri(NReg.SET1_LONG_L).Valore = LoShort(Value)
                Registri(NReg.SET1_LONG_M).Valore = HiShort(Value)
            End Set
        End Property

        Public Property IsteresiAllarme1() As Integer
            Get
                Return Shorts_To_Integer(Registri(NReg.HYS1_LONG_L).Valore, Registri(NReg.HYS1_LONG_M).Valore)
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.HYS1_LONG_L).Valore = LoShort(Value)
                Registri(NReg.HYS1_LONG_M).Valore = HiShort(Value)
            End Set
        End Property

#End Region

#Region " SET2 HYS2 "

        Public Property SogliaAllarme2() As Integer
            Get
                Return Shorts_To_Integer(Registri(NReg.SET2_LONG_L).Valore, Registri(NReg.SET2_LONG_M).Valore)
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.SET2_LONG_L).Valore = LoShort(Value)
                Registri(NReg.SET2_LONG_M).Valore = HiShort(Value)
            End Set
        End Property

        Public Property IsteresiAllarme2() As Integer
            Get
                Return Shorts_To_Integer(Registri(NReg.HYS2_LONG_L).Valore, Registri(NReg.HYS2_LONG_M).Valore)
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.HYS2_LONG_L).Valore = LoShort(Value)
                Registri(NReg.HYS2_LONG_M).Valore = HiShort(Value)
            End Set
        End Property

#End Region

#Region " HT, LO_T "

        Public Property HI_T() As Integer
            Get
                ' Uses the same two-register layout as the alarm thresholds, on the HI_T pair.
                Return Shorts_To_Integer(Registri(NReg.HI_T_LONG_L).Valore, Registri(NReg.HI_T_LONG_M).Valore)
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.HI_T_LONG_L).Valore = LoShort(Value)
                Registri(NReg.HI_T_LONG_M).Valore = HiShort(Value)
            End Set
        End Property

        Public Property LO_T() As Integer
            Get
                Return Shorts_To_Integer(Registri(NReg.LO_T_LONG_L).Valore, Registri(NReg.LO_T_LONG_M).Valore)
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.LO_T_LONG_L).Valore = LoShort(Value)
                Registri(NReg.LO_T_LONG_M).Valore = HiShort(Value)
            End Set
        End Property

#End Region

#Region " HI_D, LO_D "

        Public Property HI_D() As Integer
            Get
                ' GetScalatura also reads HI_D and LO_D, scaled by DecimalPointIst.
                Return Shorts_To_Integer(Registri(NReg.HI_D_LONG_L).Valore, Registri(NReg.HI_D_LONG_M).Valore)
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.HI_D_LONG_L).Valore = LoShort(Value)
                Registri(NReg.HI_D_LONG_M).Valore = HiShort(Value)
            End Set
        End Property

        Public Property LO_D() As Integer
            Get
                Return Shorts_To_Integer(Registri(NReg.LO_D_LONG_L).Valore, Registri(NReg.LO_D_LONG_M).Valore)
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.LO_D_LONG_L).Valore = LoShort(Value)
                Registri(NReg.LO_D_LONG_M).Valore = HiShort(Value)
            End Set
        End Property

#End Region

        'Valore integrale
        Public Property VAL_INT() As UInteger
            Get
                ' Read as unsigned from the VALINT pair, so a value with the top bit set comes
                ' back positive instead of negative.
                Return Shorts_To_UInteger(Registri(NReg.VALINT_LONG_L).Valore, Registri(NReg.VALINT_LONG_M).Valore)
            End Get
            Set(ByVal Value As UInteger)
                Registri(NReg.VALINT_LONG_L).Valore = LoShort(Value)
                Registri(NReg.VALINT_LONG_M).Valore = HiShort(Value)
            End Set
        End Property

#Region " Read only "

        'Barra di stato
        Public ReadOnly Property ErroreEEPROM() As Boolean
            Get
                ' The STATUS register packs read-only flags in bits 0–8, one per property below.
                ' None of these properties writes to it.
                Return Registri(NReg.STATUS)(0)
            End Get
        End Property

        Public ReadOnly Property AvariaTermometro() As Boolean
            Get
                Return Registri(NReg.STATUS)(1)
            End Get
        End Property

        Public ReadOnly Property AvariaTermometroInit() As Boolean
            Get
                Return Registri(NReg.STATUS)(2)
            End Get
        End Property

        Public ReadOnly Property AvariaIntegratore() As Boolean
            Get
                Return Registri(NReg.STATUS)(3)
            End Get
        End Property

        Public ReadOnly Property BurnOut() As Boolean
            Get
                Return Registri(NReg.STATUS)(4)
            End Get
        End Property

        Public ReadOnly Property FuoriRangeAlto() As Boolean
            Get
                Return Registri(NReg.STATUS)(5)
            End Get
        End Property

        Public ReadOnly Property FuoriRangeBasso() As Boolean
            Get
                Return Registri(NReg.STATUS)(6)
            End Get
        End Property

        Public ReadOnly Property Allarme1() As Boolean
            Get
                Return Registri(NReg.STATUS)(7)
            End Get
        End Property

        Public ReadOnly Property Allarme2() As Boolean
            Get
                ' Bit 8 is the last status flag exposed here.
                Return Registri(NReg.STATUS)(8)
            End Get
        End Property

        'Misure Potenziometro
        Public ReadOnly Property MisuraPotenziometro() As Single
            Get
                ' The measured floats each occupy an _M/_L pair and are rebuilt by
                ' Shorts_To_Single, with the _L entry passed first.
                Return Shorts_To_Single(Registri(NReg.POTEN_FLOAT_L).Valore, Registri(NReg.POTEN_FLOAT_M).Valore)
            End Get
        End Property

        'Valore display
        Public ReadOnly Property ValoreDisplay() As Integer
            Get
                ' The displayed value is a 32-bit integer rather than a float, decoded the same
                ' way as the settings above.
                Return Shorts_To_Integer(Registri(NReg.DISPL_LONG_L).Valore, Registri(NReg.DISPL_LONG_M).Valore)
            End Get
        End Property

        'Tensione giunto freddo
        Public ReadOnly Property TensioneGiuntoFreddo() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.mV_CJ_FLOAT_L).Valore, Registri(NReg.mV_CJ_FLOAT_M).Valore)
            End Get
        End Property

        'Tensione Tcoppia
        Public ReadOnly Property TensioneTermocoppia() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.mV_TC_FL_L).Valore, Registri(NReg.mV_TC_FL_M).Valore)
            End Get
        End Property

        'Temperatura Tcoppia
        Public ReadOnly Property TemperaturaTermocoppia() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.TEMP_TC_FL_L).Valore, Registri(NReg.TEMP_TC_FL_M).Valore)
            End Get
        End Property

        'Temperatura giunto freddo
        Public ReadOnly Property TemperaturaGiuntoFreddo() As Double
            Get
                ' A signed 16-bit value in 1/256 units. For example, 6400 → 25.0 and -512 → -2.0.
                Return Registri(NReg.TEMP_CJ_SHORT).Valore / cdbl(256)
            End Get
        End Property

        'Resistenza Sonda
        Public ReadOnly Property ResistenzaPT100() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.Rx_FLOAT_L).Valore, Registri(NReg.Rx_FLOAT_M).Valore)
            End Get
        End Property

        'Temperatura Sonda
        Public ReadOnly Property TemperaturaPT100() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.TEMP_RTD_FL_L).Valore, Registri(NReg.TEMP_RTD_FL_M).Valore)
            End Get
        End Property

        'Resistenza Sonda con 2 decimali
        'NEW 02/11
        Public ReadOnly Property ResistenzaPT100_2() As Double
            Get
                ' A signed 16-bit value in hundredths, for example 10385 → 103.85. This encoding
                ' can only reach ±327.67.
                Return Registri(NReg.Rx_short).Valore / cdbl(100)
            End Get
        End Property

        'Valore integrale
        Public ReadOnly Property ValoreIntegrale() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.INT_FL_L).Valore, Registri(NReg.INT_FL_M).Valore)
            End Get
        End Property

        'Volt
        Public ReadOnly Property mVolt() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.mVOLT_FL_L).Valore, Registri(NReg.mVOLT_FL_M).Valore)
            End Get
        End Property

        'Ampere
        Public ReadOnly Property MicroAmpere() As Single
            Get
                Return Shorts_To_Single(Registri(NReg.mAMPER_FL_L).Valore, Registri(NReg.mAMPER_FL_M).Valore)
            End Get
        End Property

#End Region

#End Region

        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                ' Returns the fixed value 32 to the base class instead of reading it from any
                ' register.
                Return 32
            End Get
        End Property

#Region " Stampa "

        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            Dim _prs As New ArrayList

            Return _prs
        End Function

#End Region

#Region "Load Save"

        Private Sub readFromIni(ByVal ini As Landador.Configurazione.INI)
            If ini Is Nothing Then Exit Sub
            With ini
                Dim oldSez As String = .Sezione
                .Sezione = oldSez
            End With
        End Sub

        Private Sub writeToIni(ByVal ini As Landador.Configurazione.INI)
            If ini Is Nothing Then Exit Sub
            With ini
                Dim oldSez As String = .Sezione
                .Sezione = oldSez
            End With
        End Sub

        Public Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String, ByVal oldZNET As Boolean)
            ' The base class loads its part first. The section is then selected again before
            ' readFromIni. ini must not be Nothing here, because the assignment dereferences it
            ' before readFromIni's own check.
            MyBase.Carica(ini, sezione, oldZNET)
            ini.Sezione = sezione
            readFromIni(ini)
        End Sub

        Public Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
            ' The two-argument overload always loads with oldZNET set to False.
            Carica(ini, sezione, False)
        End Sub

        Public Overrides Sub Salva(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
            ' Saving follows the same order as Carica: the base class first, then this class's
            ' section.
            MyBase.Salva(ini, sezione)
            ini.Sezione = sezione
            writeToIni(ini)
        End Sub

#End Region

        ''' <summary>
        ''' Torna i valori di impostazione di iscale della variabile coinvolta nella linearizzazione ad n-punti
        ''' </summary>
        ''' <param name="varNumber">Il numero di variabile corrispondente alle variabili delle schede/rack</param>
        ''' <param name="isOk">Se true allora significa che il modulo supporta la linearizzazione e le due var impInIS e impInFS sono valide</param>
        ''' <param name="valIS">Valore di inizio scala del punto tipico del modulo</param>
        ''' <param name="valFS">Valore di fine scala del punto tipico del modulo</param>
        Public Overrides Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
            ' Only variable 17 is supported. Its endpoints are LO_D and HI_D divided by
            ' 10^DecimalPointIst; for example, LO_D -500 and HI_D 12345 with 2 decimals give -5.0
            ' and 123.45. Every other number reports isOk False and zero endpoints.
            If varNumber = 17 Then
                isOk = True : valIS = Me.LO_D / 10 ^ Me.DecimalPointIst : valFS = Me.HI_D / 10 ^ Me.DecimalPointIst
            Else : isOk = False : valIS = 0 : valFS = 0
            End If
        End Sub

    End Class

#End Region

End Namespace

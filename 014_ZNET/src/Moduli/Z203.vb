' Models a Z203 device as a Modulo whose settings and readings live in a register array indexed by
' NReg, so nearly every property reads or writes part of one register instead of holding its own
' state. Address, parity, baud rate and communication delay share two registers, split into high
' byte, low byte and low bits. Measurements come either as raw 16-bit integers or as
' single-precision values rebuilt from an _L/_M register pair. The two plain integer fields are
' not registers but INI settings, read after the base Carica and written after the base Salva
' under the section passed in.
Imports System.Collections
Imports Landador.Utils
Imports ZNET.Moduli
Imports ZNET.TestiNs

Namespace Moduli
    Public Class Z203
        Inherits Modulo

#Region " Costanti XML obsolete "

        ''' <summary>
        ''' Key names that readFromIni and writeToIni use for the two INI-only settings below.
        ''' </summary>
        Private Const chUscitaRitrasmessa As String = "UscitaRitrasmessa"
        Private Const chTipoSegnale As String = "TipoSegnale"

#End Region

#Region " Costanti "
        Public Const CMD_RESET As UInt16 = &H6500US
#End Region

#Region " Enumerazioni "
        ''' <summary>
        ''' Register indices in device order; each _M/_L pair holds one single-precision reading,
        ''' and STATUS (17) sits between the float pairs and the integer readings.
        ''' </summary>
        Public Enum NReg
            MACHINE_ID = 0
            ADDR                       'Address 
            BAUDR                      'Baud rate 
            TA_RATIO                   'Trasformatore di corrente rapporto 
            FW_CODE                    'Codice firmware
            VRMS_FLOAT_M
            VRMS_FLOAT_L
            IRMS_FLOAT_M
            IRMS_FLOAT_L
            WATT_FLOAT_M
            WATT_FLOAT_L
            FREQ_FLOAT_M
            FREQ_FLOAT_L
            VARRMS_FLOAT_M
            VARRMS_FLOAT_L
            COSF_FLOAT_M
            COSF_FLOAT_L
            STATUS
            VRMS_INT
            IRMS_INT
            WATT_INT
            VAR_INT
            COSF_INT
        End Enum
#End Region

#Region " Property "

        Private mUscitaRitrasmessa As Integer
        Public Property UscitaRitrasmessa() As Integer
            Get
                Return mUscitaRitrasmessa
            End Get
            Set(ByVal Value As Integer)
                mUscitaRitrasmessa = Value
            End Set
        End Property

        Private mTipoSegnale As Integer
        Public Property TipoSegnale() As Integer
            Get
                Return mTipoSegnale
            End Get
            Set(ByVal Value As Integer)
                mTipoSegnale = Value
            End Set
        End Property

        Public Overrides Property IndirizzoReg() As Integer
            Get
                ' The device address is the high byte of the ADDR register; its low byte carries
                ' parity and other bits, see Parità.
                Return Registri(NReg.ADDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.ADDR).HiByte = Value
            End Set
        End Property

        Public Property Parità() As Integer
            Get
                ' Parity is the two lowest bits of the ADDR low byte, so the result is 0 to 3; a
                ' low byte of 45 gives 45 Mod 4 = 1.
                Return Registri(NReg.ADDR).LoByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                ' The upper six bits are kept by integer division and rebuilt: with low byte 45
                ' and Value 2, preserve is 11 and the new byte is 11 * 4 + 2 = 46. Value is added
                ' unmasked, so callers must pass 0 to 3 to leave the other bits intact.
                Dim preserve As Integer = Registri(NReg.ADDR).LoByte \ 4
                Me.Registri(NReg.ADDR).LoByte = CByte(Value + preserve * 4)
            End Set
        End Property

        Public Overrides Property BaudRate() As Integer
            Get
                ' Baud rate is the high byte of BAUDR and the communication delay its low byte, so
                ' each setter changes one half only.
                Return Registri(NReg.BAUDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.BAUDR).HiByte = Value
            End Set
        End Property

        Public Property RitardoComunicazione() As Integer

            Get
                Return Registri(NReg.BAUDR).LoByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.BAUDR).LoByte = Value
            End Set
        End Property

        Public Property TA_Ratio() As Double
            Get
                ' The register stores twice the ratio as an unsigned integer, giving half-unit
                ' steps: a register of 5 reads as 2.5.
                Return Registri(NReg.TA_RATIO).ValoreUnsigned / 2.0
            End Get
            Set(ByVal Value As Double)
                ' CUShort rounds ties to even, so 1.25 becomes 2.5, then 2, and reads back as 1.0;
                ' a negative result cannot be converted and raises an overflow.
                Me.Registri(NReg.TA_RATIO).ValoreUnsigned = CUShort(Value * 2.0)
            End Set
        End Property

        Public ReadOnly Property VRMS_FLOAT() As Single
            Get
                ' Each float reading is rebuilt by Converter.Shorts_To_Single with the _L register
                ' passed first and the _M register second; the five properties below follow the
                ' same order.
                Return Converter.Shorts_To_Single(Registri(NReg.VRMS_FLOAT_L).Valore, Registri(NReg.VRMS_FLOAT_M).Valore)
            End Get
        End Property
        Public ReadOnly Property IRMS_FLOAT() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.IRMS_FLOAT_L).Valore, Registri(NReg.IRMS_FLOAT_M).Valore)
            End Get
        End Property
        Public ReadOnly Property WATT_FLOAT() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.WATT_FLOAT_L).Valore, Registri(NReg.WATT_FLOAT_M).Valore)
            End Get
        End Property
        Public ReadOnly Property FREQ_FLOAT() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.FREQ_FLOAT_L).Valore, Registri(NReg.FREQ_FLOAT_M).Valore)
            End Get
        End Property
        Public ReadOnly Property VARRMS_FLOAT() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.VARRMS_FLOAT_L).Valore, Registri(NReg.VARRMS_FLOAT_M).Valore)
            End Get
        End Property
        Public ReadOnly Property COSF_FLOAT() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.COSF_FLOAT_L).Valore, Registri(NReg.COSF_FLOAT_M).Valore)
            End Get
        End Property


        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                ' Returns the index of the status register (17), not its contents.
                Return NReg.STATUS
            End Get
        End Property

        Public ReadOnly Property ZeroCrossError() As Boolean
            Get
                ' Bit 7 of STATUS is read as the zero-cross error and bit 4, below, as the
                ' communication error.
                Return Me.Registri(NReg.STATUS)(7)
            End Get
        End Property
        Public ReadOnly Property ComError() As Boolean
            Get
                Return Me.Registri(NReg.STATUS)(4)
            End Get
        End Property

        Public ReadOnly Property VRMS_INT() As Short
            Get
                ' The integer readings are the raw signed register values, with no scaling.
                Return Me.Registri(NReg.VRMS_INT).Valore
            End Get
        End Property

        Public ReadOnly Property IRMS_INT() As Short
            Get
                Return Me.Registri(NReg.IRMS_INT).Valore
            End Get
        End Property

        Public ReadOnly Property WATT_INT() As Short
            Get
                Return Me.Registri(NReg.WATT_INT).Valore
            End Get
        End Property

        Public ReadOnly Property VAR_INT() As Short
            Get
                Return Me.Registri(NReg.VAR_INT).Valore
            End Get
        End Property

        Public ReadOnly Property COSF_INT() As Short
            Get
                Return Me.Registri(NReg.COSF_INT).Valore
            End Get
        End Property
#End Region

#Region " Implementazione Overrides "

        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            ' No print parameters are defined for this module, so the list is always empty.
            Dim l As New ArrayList
            Return l

        End Function

#End Region

#Region " Serializzazione "
        Private Sub readFromIni(ByVal ini As Landador.Configurazione.INI)
            ' With no INI object both fields keep their current values.
            If ini Is Nothing Then Return
            With ini
                ' The current section is saved and restored, so the caller's section is unchanged
                ' after the reads.
                Dim sezPrec As String = .Sezione

                ' Missing keys fall back to 0.
                mUscitaRitrasmessa = ini.LeggiChiave(chUscitaRitrasmessa, 0)
                mTipoSegnale = ini.LeggiChiave(chTipoSegnale, 0)
                .Sezione = sezPrec
            End With
        End Sub

        Private Sub writeToIni(ByVal ini As Landador.Configurazione.INI)
            If ini Is Nothing Then Return
            With ini
                Dim sezPrec As String = .Sezione
                ini.ScriviChiave(chUscitaRitrasmessa, mUscitaRitrasmessa)
                ini.ScriviChiave(chTipoSegnale, mTipoSegnale)
                .Sezione = sezPrec
            End With
        End Sub

        Public Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String, ByVal oldZNET As Boolean)
            MyBase.Carica(ini, sezione, oldZNET)
            ' The section is selected after the base load, so the keys below come from this
            ' module's section whatever the base call leaves selected.
            ini.Sezione = sezione
            readFromIni(ini)
        End Sub

        Public Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
            ' The two-argument overload loads with oldZNET set to False.
            Carica(ini, sezione, False)
        End Sub

        Public Overrides Sub Salva(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
            MyBase.Salva(ini, sezione)
            ' As in Carica, the section is selected after the base save, then the two INI-only
            ' fields are written.
            ini.Sezione = sezione
            writeToIni(ini)
        End Sub
#End Region

    End Class


End Namespace

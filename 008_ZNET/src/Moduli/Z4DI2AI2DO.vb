' Maps a combined digital/analog I/O module onto the inherited Registri table, using NReg member
' positions as register indexes. Properties cover two serial ports (address, baud rate, parity and
' stop bits) and two analog inputs with filter, type and raw/engineering scaling limits. They also
' cover four digital-input filters, output fail-safe settings, and four 32-bit totals and
' counters, each split across an _M/_L register pair. Several properties share one register by
' byte or by bit range. Carica and Salva run the base load or save first and then the
' class-specific INI step on the same section.
Imports Landador.Utils


Namespace Moduli

    Public Class Z4DI2AI2DO
        Inherits Modulo

        Public Enum NReg
            MACHINE_ID
            FIRMWARE_VERSION
            STATUS
            AIN1
            AIN1ENG
            AIN2
            AIN2ENG
            OUTPUTS
            INPUTS
            TOT1_M
            TOT1_L
            TOT2_M
            TOT2_L
            TOT3_M
            TOT3_L
            TOT4_M
            TOT4_L
            CNT1_M
            CNT1_L
            CNT2_M
            CNT2_L
            CNT3_M
            CNT3_L
            CNT4_M
            CNT4_L
            AIN1ADC
            AIN2ADC
            AIN_INPUT_SPEED
            FILTER_AIN1
            TYPE_AIN1
            SCALE_START_AIN1
            SCALE_STOP_AIN1
            ENG_SCALE_START_AIN1
            ENG_SCALE_STOP_AIN1
            FILTER_AIN2
            TYPE_AIN2
            SCALE_START_AIN2
            SCALE_STOP_AIN2
            ENG_SCALE_START_AIN2
            ENG_SCALE_STOP_AIN2
            FILTER_DIN1
            FILTER_DIN2
            FILTER_DIN3
            FILTER_DIN4
            TYPE_DIN
            DOUT_FAIL_MODE
            DOUT_FAIL_TIMEOUT
            DOUT1_FAIL_VALUE
            DOUT2_FAIL_VALUE
            BAUDR1
            PARITY1
            TIMEOUT1
            BAUDR2
            PARITY2
            TIMEOUT2
            ADDR
            COMMAND1
            COMMAND2
            COMMAND3
        End Enum

        Public Const CMD_RESET_1001 As UShort = 1
        Public Const CMD_RESET_1002 As UShort = 0
        Public Const CMD_RESET_1003 As UShort = 0

        ''' <summary>
        ''' Pending Boolean values, sized by the constructor and handed out by reference through
        ''' ValToWrite.
        ''' </summary>
        Private mValToWrite As New Generic.List(Of Boolean)

        Public Const NUM_INPUT As Integer = 4

        Public Sub New()
            Dim i As Integer


            ' The range 0 To NUM_INPUT + 4 is inclusive, so the list starts with 9 False entries
            ' (indexes 0 to 8).
            For i = 0 To NUM_INPUT + 4
                mValToWrite.Add(False)
            Next
        End Sub

        ''' <summary>
        ''' XmlIgnore keeps this list out of XML serialization. Callers receive the live list, so
        ''' changes they make are seen by every other holder of this module.
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> Public ReadOnly Property ValToWrite() As Generic.List(Of Boolean)
            Get
                Return mValToWrite
            End Get
        End Property

        ' *** Registro di Comunicazione ***
        Public Overrides Property IndirizzoReg() As Integer
            Get
                ' ADDR holds two addresses: this one in HiByte and IndirizzoReg2 in LoByte.
                Return Registri(NReg.ADDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.ADDR).HiByte = Value
            End Set
        End Property
        Public Property IndirizzoReg2() As Integer
            Get
                Return Registri(NReg.ADDR).LoByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.ADDR).LoByte = Value
            End Set
        End Property
        ''' <summary>
        ''' Parity occupies the two lowest bits of PARITY1's HiByte, and the setter keeps the higher
        ''' bits. With HiByte 13, u is 3 and Parity reads 1; setting 2 then writes 2 + 12 = 14.
        ''' Value must be 0 to 3, or it spills into the kept bits.
        ''' </summary>
        Public Property Parity() As Integer
            Get
                Return Registri(NReg.PARITY1).HiByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                Dim u As Integer = Registri(NReg.PARITY1).HiByte \ 4
                Registri(NReg.PARITY1).HiByte = (Value + (u * 4))
            End Set
        End Property
        ''' <summary>
        ''' Same two-bit layout as Parity, applied to PARITY2's HiByte for the second port.
        ''' </summary>
        Public Property Parity2() As Integer
            Get
                Return Registri(NReg.PARITY2).HiByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                Dim u As Integer = Registri(NReg.PARITY2).HiByte \ 4
                Registri(NReg.PARITY2).HiByte = (Value + (u * 4))
            End Set
        End Property
        ''' <summary>
        ''' The register holds the rate divided by 10, so 115200 is stored as 11520 and read back as
        ''' 115200. Integer division drops the last digit, so 9605 reads back as 9600. Values above
        ''' 655359 do not fit the UShort conversion.
        ''' </summary>
        Public Overrides Property BaudRate() As Integer
            Get
                Return Registri(NReg.BAUDR1).ValoreUnsigned * 10
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDR1).ValoreUnsigned = CType(Value \ 10, UShort)
            End Set
        End Property
        ''' <summary>
        ''' Second-port rate, stored in BAUDR2 with the same divide-by-10 scheme.
        ''' </summary>
        Public Property BaudRate2() As Integer
            Get
                Return Registri(NReg.BAUDR2).ValoreUnsigned * 10
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BAUDR2).ValoreUnsigned = CType(Value \ 10, UShort)
            End Set
        End Property
        ''' <summary>
        ''' Stop bits share PARITY1 with Parity but use LoByte. The getter reads only bit 0, while
        ''' the setter rewrites the whole LoByte to 0 or 1.
        ''' </summary>
        Public Property StopBits1() As Integer
            Get
                Return Registri(NReg.PARITY1).LoByte And &H1
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.PARITY1).LoByte = 0
                Else
                    Registri(NReg.PARITY1).LoByte = 1
                End If
            End Set
        End Property
        ''' <summary>
        ''' Second-port counterpart in PARITY2's LoByte, with the same 0/1 rewrite of the whole
        ''' byte.
        ''' </summary>
        Public Property StopBits2() As Integer
            Get
                Return Registri(NReg.PARITY2).LoByte And &H1
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.PARITY2).LoByte = 0
                Else
                    Registri(NReg.PARITY2).LoByte = 1
                End If
            End Set
        End Property

        ' *** MISURE ***
        Public ReadOnly Property OutputFail() As Boolean
            Get
                ' STATUS flag 0 is the output failure. Flags 1 and 2 are underflow and overflow of
                ' AIN1, and flags 3 and 4 are the same for AIN2. All are read-only here.
                Return Registri(NReg.STATUS)(0)
            End Get
        End Property
        Public ReadOnly Property AIN1underflow() As Boolean
            Get
                Return Registri(NReg.STATUS)(1)
            End Get
        End Property
        Public ReadOnly Property AIN1overflow() As Boolean
            Get
                Return Registri(NReg.STATUS)(2)
            End Get
        End Property
        Public ReadOnly Property AIN2underflow() As Boolean
            Get
                Return Registri(NReg.STATUS)(3)
            End Get
        End Property
        Public ReadOnly Property AIN2overflow() As Boolean
            Get
                Return Registri(NReg.STATUS)(4)
            End Get
        End Property
        ''' <summary>
        ''' Speed, filter and timeout values pass through as raw unsigned register values with no
        ''' range check or scaling.
        ''' </summary>
        Public Property AinInputSpeed() As UShort
            Get
                Return Registri(NReg.AIN_INPUT_SPEED).ValoreUnsigned
            End Get
            Set(ByVal Value As UShort)
                Registri(NReg.AIN_INPUT_SPEED).ValoreUnsigned = Value
            End Set
        End Property
        Public Property FilterAin1() As UShort
            Get
                Return Registri(NReg.FILTER_AIN1).ValoreUnsigned
            End Get
            Set(ByVal Value As UShort)
                Registri(NReg.FILTER_AIN1).ValoreUnsigned = Value
            End Set
        End Property
        Public Property FilterAin2() As UShort
            Get
                Return Registri(NReg.FILTER_AIN2).ValoreUnsigned
            End Get
            Set(ByVal Value As UShort)
                Registri(NReg.FILTER_AIN2).ValoreUnsigned = Value
            End Set
        End Property
        ''' <summary>
        ''' The analog types, TypeDin, DoutFailMode and both fail values normalise to 0 or 1 in both
        ''' directions. Any nonzero register reads as 1, and any nonzero Value is stored as 1.
        ''' </summary>
        Public Property TypeAin1() As Integer
            Get
                If Registri(NReg.TYPE_AIN1).ValoreUnsigned = 0 Then
                    Return 0
                Else
                    Return 1
                End If
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.TYPE_AIN1).ValoreUnsigned = 0
                Else
                    Registri(NReg.TYPE_AIN1).ValoreUnsigned = 1
                End If
            End Set
        End Property
        Public Property TypeAin2() As Integer
            Get
                If Registri(NReg.TYPE_AIN2).ValoreUnsigned = 0 Then
                    Return 0
                Else
                    Return 1
                End If
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.TYPE_AIN2).ValoreUnsigned = 0
                Else
                    Registri(NReg.TYPE_AIN2).ValoreUnsigned = 1
                End If
            End Set
        End Property
        ''' <summary>
        ''' Scaling limits are signed 16-bit values read through Valore, unlike the unsigned filter
        ''' and timeout registers.
        ''' </summary>
        Public Property ScaleStartAin1() As Int16
            Get
                Return Registri(NReg.SCALE_START_AIN1).Valore
            End Get
            Set(ByVal Value As Int16)
                Registri(NReg.SCALE_START_AIN1).Valore = Value
            End Set
        End Property
        Public Property ScaleStartAin2() As Int16
            Get
                Return Registri(NReg.SCALE_START_AIN2).Valore
            End Get
            Set(ByVal Value As Int16)
                Registri(NReg.SCALE_START_AIN2).Valore = Value
            End Set
        End Property
        Public Property ScaleStopAin1() As Int16
            Get
                Return Registri(NReg.SCALE_STOP_AIN1).Valore
            End Get
            Set(ByVal Value As Int16)
                Registri(NReg.SCALE_STOP_AIN1).Valore = Value
            End Set
        End Property
        Public Property ScaleStopAin2() As Int16
            Get
                Return Registri(NReg.SCALE_STOP_AIN2).Valore
            End Get
            Set(ByVal Value As Int16)
                Registri(NReg.SCALE_STOP_AIN2).Valore = Value
            End Set
        End Property
        Public Property EngScaleStartAin1() As Int16
            Get
                Return Registri(NReg.ENG_SCALE_START_AIN1).Valore
            End Get
            Set(ByVal Value As Int16)
                Registri(NReg.ENG_SCALE_START_AIN1).Valore = Value
            End Set
        End Property
        Public Property EngScaleStartAin2() As Int16
            Get
                Return Registri(NReg.ENG_SCALE_START_AIN2).Valore
            End Get
            Set(ByVal Value As Int16)
                Registri(NReg.ENG_SCALE_START_AIN2).Valore = Value
            End Set
        End Property
        Public Property EngScaleStopAin1() As Int16
            Get
                Return Registri(NReg.ENG_SCALE_STOP_AIN1).Valore
            End Get
            Set(ByVal Value As Int16)
                Registri(NReg.ENG_SCALE_STOP_AIN1).Valore = Value
            End Set
        End Property
        Public Property EngScaleStopAin2() As Int16
            Get
                Return Registri(NReg.ENG_SCALE_STOP_AIN2).Valore
            End Get
            Set(ByVal Value As Int16)
                Registri(NReg.ENG_SCALE_STOP_AIN2).Valore = Value
            End Set
        End Property
        ''' <summary>
        ''' index is zero-based from FILTER_DIN1 (register 40) and has no bounds check. Values 0 to
        ''' 3 select the four filters, while 4 would reach TYPE_DIN (44).
        ''' </summary>
        Public Property FilterDin(ByVal index As Integer) As UShort
            Get
                Return Registri(NReg.FILTER_DIN1 + index).ValoreUnsigned
            End Get
            Set(ByVal Value As UShort)
                Registri(NReg.FILTER_DIN1 + index).ValoreUnsigned = Value
            End Set
        End Property
        Public Property TypeDin() As Integer
            Get
                If Registri(NReg.TYPE_DIN).ValoreUnsigned = 0 Then
                    Return 0
                Else
                    Return 1
                End If
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.TYPE_DIN).ValoreUnsigned = 0
                Else
                    Registri(NReg.TYPE_DIN).ValoreUnsigned = 1
                End If
            End Set
        End Property
        Public Property DoutFailMode() As Integer
            Get
                If Registri(NReg.DOUT_FAIL_MODE).ValoreUnsigned = 0 Then
                    Return 0
                Else
                    Return 1
                End If
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.DOUT_FAIL_MODE).ValoreUnsigned = 0
                Else
                    Registri(NReg.DOUT_FAIL_MODE).ValoreUnsigned = 1
                End If
            End Set
        End Property
        Public Property DoutFailTimeout() As UShort
            Get
                Return Registri(NReg.DOUT_FAIL_TIMEOUT).ValoreUnsigned
            End Get
            Set(ByVal Value As UShort)
                Registri(NReg.DOUT_FAIL_TIMEOUT).ValoreUnsigned = Value
            End Set
        End Property
        Public Property DoutFailValue1() As Integer
            Get
                If Registri(NReg.DOUT1_FAIL_VALUE).ValoreUnsigned = 0 Then
                    Return 0
                Else
                    Return 1
                End If
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.DOUT1_FAIL_VALUE).ValoreUnsigned = 0
                Else
                    Registri(NReg.DOUT1_FAIL_VALUE).ValoreUnsigned = 1
                End If
            End Set
        End Property
        Public Property DoutFailValue2() As Integer
            Get
                If Registri(NReg.DOUT2_FAIL_VALUE).ValoreUnsigned = 0 Then
                    Return 0
                Else
                    Return 1
                End If
            End Get
            Set(ByVal Value As Integer)
                If Value = 0 Then
                    Registri(NReg.DOUT2_FAIL_VALUE).ValoreUnsigned = 0
                Else
                    Registri(NReg.DOUT2_FAIL_VALUE).ValoreUnsigned = 1
                End If
            End Set
        End Property
        ''' <summary>
        ''' Live measurements are read-only. Ain1/Ain2 and their Eng variants come from separate
        ''' registers, so no scaling is computed here.
        ''' </summary>
        Public ReadOnly Property Ain1() As Int16
            Get
                Return Registri(NReg.AIN1).Valore
            End Get
        End Property
        Public ReadOnly Property Ain2() As Int16
            Get
                Return Registri(NReg.AIN2).Valore
            End Get
        End Property
        Public ReadOnly Property Ain1Eng() As Int16
            Get
                Return Registri(NReg.AIN1ENG).Valore
            End Get
        End Property
        Public ReadOnly Property Ain2Eng() As Int16
            Get
                Return Registri(NReg.AIN2ENG).Valore
            End Get
        End Property
        ''' <summary>
        ''' Outputs and Inputs return whole registers, so masking individual channel states is up to
        ''' the caller.
        ''' </summary>
        Public ReadOnly Property Outputs() As UShort
            Get
                Return Registri(NReg.OUTPUTS).ValoreUnsigned
            End Get
        End Property
        Public ReadOnly Property Inputs() As UShort
            Get
                Return Registri(NReg.INPUTS).ValoreUnsigned
            End Get
        End Property
        ''' <summary>
        ''' Each total spans two registers, with _M before _L in the map: index 0 uses TOT1_M (9)
        ''' and TOT1_L (10), and index 3 uses 15 and 16. The setter puts Converter.LoShort into _L
        ''' and HiShort into _M. The getter passes them back to Shorts_To_UInteger in that L, M
        ''' order, so the getter and setter must be changed together.
        ''' </summary>
        Public Property Total(ByVal index As Integer) As UInteger
            Get
                Return Converter.Shorts_To_UInteger(Registri(NReg.TOT1_L + (index * 2)).Valore, Registri(NReg.TOT1_M + (index * 2)).Valore)
            End Get
            Set(ByVal value As UInteger)
                Registri(NReg.TOT1_L + (index * 2)).Valore = Converter.LoShort(value)
                Registri(NReg.TOT1_M + (index * 2)).Valore = Converter.HiShort(value)
            End Set
        End Property
        ''' <summary>
        ''' Same two-register layout, starting at CNT1_M (17) and CNT1_L (18). index is zero-based
        ''' and unchecked, so 0 to 3 are the valid counters.
        ''' </summary>
        Public Property Counter(ByVal index As Integer) As UInteger
            Get
                Return Converter.Shorts_To_UInteger(Registri(NReg.CNT1_L + (index * 2)).Valore, Registri(NReg.CNT1_M + (index * 2)).Valore)
            End Get
            Set(ByVal value As UInteger)
                Registri(NReg.CNT1_L + (index * 2)).Valore = Converter.LoShort(value)
                Registri(NReg.CNT1_M + (index * 2)).Valore = Converter.HiShort(value)
            End Set
        End Property

        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return 44
            End Get
        End Property

        ' *** dump and backup ***
        Private Sub readFromIni(ByVal ini As Landador.Configurazione.INI)
            If ini Is Nothing Then Exit Sub

            ini.Sezione = ini.Sezione

        End Sub

        Private Sub writeToIni(ByVal ini As Landador.Configurazione.INI)
            If ini Is Nothing Then Exit Sub

            ini.Sezione = ini.Sezione

        End Sub

        ''' <summary>
        ''' The base class loads its own data first. The section is then set again so that
        ''' readFromIni works in sezione, whatever the base call left selected.
        ''' </summary>
        Public Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)

            MyBase.Carica(ini, sezione)

            ini.Sezione = sezione
            readFromIni(ini)

        End Sub

        ''' <summary>
        ''' Mirrors Carica: base data is saved first, then the section is reselected for writeToIni.
        ''' </summary>
        Public Overrides Sub Salva(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)

            MyBase.Salva(ini, sezione)

            ini.Sezione = sezione
            writeToIni(ini)

        End Sub

    End Class

End Namespace

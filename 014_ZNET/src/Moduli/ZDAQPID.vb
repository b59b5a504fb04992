' Maps the configuration, measurements and commands of a PID controller module onto Registri, with
' NReg giving each register's position. Thirty-two-bit floats span an MSW/LSW register pair that
' Converter splits and joins. Fixed-point values are stored as a Short scaled by 10, 100 or 1000.
' Modes and options live in the high or low byte, or in single bits, of a shared register. Setters
' clamp numeric input to a range before scaling, and the enum getters clamp raw values so
' out-of-range register contents still read as a defined member.
Imports Landador.Utils

Namespace Moduli
    Public Class ZDAQPID
        Inherits Modulo

#Region "Declarations"
        ''' <summary>
        ''' Stored in the high byte of ModalityPIDSign. Values run from 0 (ConvPID_AO) to 5
        ''' (Manual_DO), and 5 is the cap that FuncMode and IsDO use.
        ''' </summary>
        Public Enum FuncModeEnum As Byte
            ConvPID_AO
            ConvNoPID_AO
            ConvPID_DO
            ConvNoPID_DO
            Manual_AO
            Manual_DO
        End Enum

        ''' <summary>
        ''' Not stored as its numeric value: Rejection encodes it in bits 8 and 9 of the
        ''' RejectionBurn register.
        ''' </summary>
        Public Enum RejectionEnum As Short
            Hz50
            Hz60
            NoRejection
        End Enum

        ''' <summary>
        ''' Not stored by number: OutType encodes it in bits 8 and 12 of the OutType register.
        ''' </summary>
        Public Enum OutTypeEnum As Short
            CurrentActive
            CurrentPassive
            Voltage
        End Enum

        ''' <summary>
        ''' Written as the whole InType register value. Millivoltmeter (23) is the upper bound the
        ''' InType getter clamps to, and PV picks its scaling from this member.
        ''' </summary>
        Public Enum InTypeEnum As Short
            Current
            Voltage
            Potentiometer
            TC_J
            TC_K
            TC_R
            TC_S
            TC_T
            TC_B
            TC_E
            TC_N
            PT100_2wires
            PT100_3wires
            PT100_4wires
            NI100_2wires
            NI100_3wires
            NI100_4wires
            PT500_2wires
            PT500_3wires
            PT500_4wires
            PT1000_2wires
            PT1000_3wires
            PT1000_4wires
            Millivoltmeter
        End Enum

        ''' <summary>
        ''' Kept in the low byte of ModalityPIDSign, beside FuncMode in the high byte.
        ''' </summary>
        Public Enum PID_SignEnum As Byte
            ReverseHeating
            DirectCooling
        End Enum

        'pid registers
        Public Enum NReg As Integer
            ''' <summary>
            ''' Implicit values from 0 give each register's position: Command is 33, Errors 34,
            ''' CJ_MSW 35 and IN_Percent_LSW 63, matching the index notes on the read-only
            ''' properties below. Each MSW member sits one position before its LSW partner.
            ''' Inserting or reordering a member shifts every later register.
            ''' </summary>
            MachineID
            InType
            OutType
            FilterColdJunction
            RejectionBurn
            ModalityPIDSign

            IN_SS_MSW
            IN_SS_LSW
            IN_ES_MSW
            IN_ES_LSW

            OUT_SS_MSW
            OUT_SS_LSW
            OUT_ES_MSW
            OUT_ES_LSW

            LimSupMSW
            LimSupLSW
            LimInfMSW
            LimInfLSW

            OutFaultMSW
            OutFaultLSW

            SetPointMSW
            SetPointLSW

            Offset
            PropBand
            IntegralTime
            DerivativeTime
            CycleTime

            MinTimeHigh
            MinTimeLow
            SlewRateEnabled
            OutputSlewRate
            AddressParity
            BaudrateDelay
            Command
            Errors

            CJ_MSW
            CJ_LSW
            TC_MSW
            TC_LSW

            TCT_MSW
            TCT_LSW
            RTDO_MSW
            RTDO_LSW

            RTD_MSW
            RTD_LSW
            mA_MSW
            mA_LSW

            V_MSW
            V_LSW
            RTD3_MSW
            RTD3_LSW
            RTD4_MSW
            RTD4_LSW

            POT_MSW
            POT_LSW
            PV_MSW
            PV_LSW
            OUT_MSW
            OUT_LSW
            OUT_MANUAL

            PV
            OUT
            IN_Percent_MSW
            IN_Percent_LSW
        End Enum

#End Region

#Region "Constructor"

        ''' <summary>
        ''' Assigns nothing; unlike the RTU modules, no protocol is set here.
        ''' </summary>
        Public Sub New()

        End Sub

#End Region


#Region " ParametriStampa "
        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            ' A new empty list is returned on every call.
            Dim a As New ArrayList
            Return a
        End Function
#End Region

#Region "Properties"
        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                ' Reports the position of the Command register, 33, as the status register.
                Return NReg.Command
            End Get
        End Property

        Public Overrides Property IndirizzoReg() As Integer
            Get
                ' The register address lives in the high byte of AddressParity, whose low byte is
                ' shared with Parity. CByte throws OverflowException for values outside 0 to 255.
                Return Registri(NReg.AddressParity).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.AddressParity).HiByte = CByte(Value)
            End Set
        End Property

        Public Overrides Property BaudRate() As Integer
            Get
                ' The raw high byte of BaudrateDelay is returned as is, with no conversion to a
                ' rate. The low byte belongs to RitardoComunicazione.
                Return Registri(NReg.BaudrateDelay).HiByte
            End Get
            Set(ByVal Value As Integer)
                Registri(NReg.BaudrateDelay).HiByte = CByte(Value)
            End Set
        End Property

        Public Property Parity() As Integer
            Get
                ' Parity takes the low two bits of AddressParity's low byte. The setter keeps the
                ' bits above them: a low byte of 29 holds 7 above (29 \ 4) and parity 1 (29 Mod
                ' 4), so setting Parity to 2 writes 7 * 4 + 2 = 30. Values are expected in 0 to 3,
                ' because a larger one adds into the kept bits.
                Return Registri(NReg.AddressParity).LoByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                Dim indaddr As Integer = Registri(NReg.AddressParity).LoByte \ 4
                Registri(NReg.AddressParity).LoByte = CByte(Value + indaddr * 4)
            End Set
        End Property

        Public Property RitardoComunicazione() As Integer
            Get
                Return Registri(NReg.BaudrateDelay).LoByte
            End Get
            Set(ByVal Value As Integer)
                ' Only the low byte changes, so BaudRate in the high byte is preserved.
                Registri(NReg.BaudrateDelay).LoByte = CByte(Value)
            End Set
        End Property

        Public Property InType() As InTypeEnum
            Get
                Dim intyp As Short = Registri(NReg.InType).Valore
                ' Raw values outside the enum are clamped: -1 reads as Current and 40 reads as
                ' Millivoltmeter.
                If intyp < 0 Then intyp = 0
                If intyp > InTypeEnum.Millivoltmeter Then intyp = InTypeEnum.Millivoltmeter
                Return CType(intyp, InTypeEnum)
            End Get
            Set(ByVal Value As InTypeEnum)
                ' The enum value is written without a range check.
                Registri(NReg.InType).Valore = Value
            End Set
        End Property

        Public Property OutType() As OutTypeEnum
            Get
                Dim r As Registro
                r = Registri(NReg.OutType)
                ' Bit 8 is tested before bit 12. The Voltage case sets bit 8 but leaves bit 12 as
                ' it was, so after CurrentPassive and then Voltage both bits are set and the
                ' getter still reports Voltage. Only the two current cases clear bit 8.
                If r(8) Then Return OutTypeEnum.Voltage
                If r(12) Then Return OutTypeEnum.CurrentPassive
                Return OutTypeEnum.CurrentActive
            End Get
            Set(ByVal Value As OutTypeEnum)
                Dim r As Registro
                r = Registri(NReg.OutType)

                Select Case Value
                    Case OutTypeEnum.Voltage
                        r(8) = True
                    Case OutTypeEnum.CurrentActive
                        r(8) = False
                        r(12) = False
                    Case OutTypeEnum.CurrentPassive
                        r(8) = False
                        r(12) = True
                End Select
            End Set
        End Property

        Public Property OutputLimiter() As Boolean
            Get
                Dim r As Registro
                r = Registri(NReg.OutType)
                ' Uses bit 0 of the OutType register, independent of bits 8 and 12.
                Return r(0)
            End Get
            Set(ByVal Value As Boolean)
                Dim r As Registro
                r = Registri(NReg.OutType)
                r(0) = Value
            End Set
        End Property

        Public Property CompensazioneGiuntoFreddo() As Boolean
            Get
                Dim r As Registro
                r = Registri(NReg.FilterColdJunction)
                ' Bit 8 of FilterColdJunction is in the high byte. Filter writes only the low
                ' byte, so the two settings do not disturb each other.
                Return r(8)
            End Get
            Set(ByVal Value As Boolean)
                Dim r As Registro
                r = Registri(NReg.FilterColdJunction)
                r(8) = Value
            End Set
        End Property

        Public Property Filter() As Integer
            Get
                Dim r As Registro
                r = Registri(NReg.FilterColdJunction)
                Dim b As Integer = r.LoByte
                ' The getter caps a raw byte above 19 at 19. The setter clamps both ends, so -5
                ' stores 0 and 30 stores 19.
                If b > 19 Then b = 19
                Return b
            End Get
            Set(ByVal Value As Integer)
                Dim r As Registro
                r = Registri(NReg.FilterColdJunction)
                If Value < 0 Then Value = 0
                If Value > 19 Then Value = 19
                r.LoByte = CByte(Value)
            End Set
        End Property

        Public Property Rejection() As RejectionEnum
            Get
                Dim r As Registro
                r = Registri(NReg.RejectionBurn)

                ' Bit 8 is tested first, so if both bits are set the result is Hz60. The setter
                ' writes both bits in every case, leaving at most one of them set.
                If r(8) Then Return RejectionEnum.Hz60
                If r(9) Then Return RejectionEnum.NoRejection
                Return RejectionEnum.Hz50

            End Get
            Set(ByVal Value As RejectionEnum)
                Dim r As Registro
                r = Registri(NReg.RejectionBurn)

                Select Case Value
                    Case RejectionEnum.Hz50
                        r(8) = False
                        r(9) = False
                    Case RejectionEnum.Hz60
                        r(8) = True
                        r(9) = False
                    Case RejectionEnum.NoRejection
                        r(8) = False
                        r(9) = True
                End Select
            End Set
        End Property

        Public Property BurnOut() As Boolean
            Get
                Dim r As Registro
                r = Registri(NReg.RejectionBurn)
                ' Bit 0 of RejectionBurn, independent of the rejection bits 8 and 9.
                Return r(0)
            End Get
            Set(ByVal Value As Boolean)
                Dim r As Registro
                r = Registri(NReg.RejectionBurn)
                r(0) = Value
            End Set
        End Property

        Public Property FuncMode() As FuncModeEnum
            Get
                Dim fm As Byte = Registri(NReg.ModalityPIDSign).HiByte
                If fm < 0 Then fm = 0
                ' A high byte above 5 reads as Manual_DO; for example, 9 gives Manual_DO.
                If fm > FuncModeEnum.Manual_DO Then fm = FuncModeEnum.Manual_DO
                Return CType(fm, FuncModeEnum)
            End Get
            Set(ByVal Value As FuncModeEnum)
                Registri(NReg.ModalityPIDSign).HiByte = CByte(Value)
            End Set
        End Property

        Public Property PID_Sign() As PID_SignEnum
            Get
                Dim ps As Byte = Registri(NReg.ModalityPIDSign).LoByte
                ' Any low byte above 1 reads as DirectCooling.
                If ps > 1 Then ps = 1
                Return CType(ps, PID_SignEnum)
            End Get
            Set(ByVal Value As PID_SignEnum)
                Registri(NReg.ModalityPIDSign).LoByte = CByte(Value)
            End Set
        End Property

        Public Property IN_SS() As Single
            Get
                ' A Single is spread over two registers: the setter stores Converter.LoShort in
                ' the LSW register and HiShort in the MSW register, and the getter passes them
                ' back LSW first. IN_ES, OUT_SS, OUT_ES, LimSup, LimInf, OutFault and SetPoint
                ' follow the same pattern and do no clamping.
                Return Converter.Shorts_To_Single(Registri(NReg.IN_SS_LSW).Valore, Registri(NReg.IN_SS_MSW).Valore)
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.IN_SS_LSW).Valore = Converter.LoShort(Value)
                Registri(NReg.IN_SS_MSW).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property IN_ES() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.IN_ES_LSW).Valore, Registri(NReg.IN_ES_MSW).Valore)
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.IN_ES_LSW).Valore = Converter.LoShort(Value)
                Registri(NReg.IN_ES_MSW).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property OUT_SS() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.OUT_SS_LSW).Valore, Registri(NReg.OUT_SS_MSW).Valore)
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.OUT_SS_LSW).Valore = Converter.LoShort(Value)
                Registri(NReg.OUT_SS_MSW).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property OUT_ES() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.OUT_ES_LSW).Valore, Registri(NReg.OUT_ES_MSW).Valore)
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.OUT_ES_LSW).Valore = Converter.LoShort(Value)
                Registri(NReg.OUT_ES_MSW).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property LimSup() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.LimSupLSW).Valore, Registri(NReg.LimSupMSW).Valore)
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.LimSupLSW).Valore = Converter.LoShort(Value)
                Registri(NReg.LimSupMSW).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property LimInf() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.LimInfLSW).Valore, Registri(NReg.LimInfMSW).Valore)
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.LimInfLSW).Valore = Converter.LoShort(Value)
                Registri(NReg.LimInfMSW).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property OutFault() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.OutFaultLSW).Valore, Registri(NReg.OutFaultMSW).Valore)
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.OutFaultLSW).Valore = Converter.LoShort(Value)
                Registri(NReg.OutFaultMSW).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property SetPoint() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.SetPointLSW).Valore, Registri(NReg.SetPointMSW).Valore)
            End Get
            Set(ByVal Value As Single)
                Registri(NReg.SetPointLSW).Valore = Converter.LoShort(Value)
                Registri(NReg.SetPointMSW).Valore = Converter.HiShort(Value)
            End Set
        End Property

        Public Property Offset() As Single
            Get
                ' Stored in hundredths after clamping to 0 to 100. For example, 12.347 becomes
                ' 1234.7, CShort rounds it to 1235, and the getter returns 12.35. The maximum,
                ' 10000, fits in a Short.
                Return Registri(NReg.Offset).Valore / 100
            End Get
            Set(ByVal Value As Single)
                If Value < 0 Then Value = 0
                If Value > 100 Then Value = 100
                Registri(NReg.Offset).Valore = CShort(Value * 100)
            End Set
        End Property

        Public Property PropBand() As Short
            Get
                ' An unscaled integer clamped to 0 to 100; the getter returns the register as is.
                Return Registri(NReg.PropBand).Valore
            End Get
            Set(ByVal Value As Short)
                If Value < 0 Then Value = 0
                If Value > 100 Then Value = 100
                Registri(NReg.PropBand).Valore = Value
            End Set
        End Property

        Public Property IntegralTime() As Single
            Get
                Return Registri(NReg.IntegralTime).ValoreUnsigned / 10
            End Get
            Set(ByVal Value As Single)
                If Value < 0 Then Value = 0
                If Value > 3600 Then Value = 3600
                ' Stored in tenths, so 12.5 becomes 125. CUShort rounds, so digits beyond the first
                ' decimal are lost.
                Registri(NReg.IntegralTime).ValoreUnsigned = CUShort(Value * 10)
            End Set
        End Property

        Public Property DerivativeTime() As Single
            Get
                ' Stored in tenths like IntegralTime. The 3600 cap becomes 36000, which is above
                ' the Short maximum of 32767 and fits only in the unsigned view, so both
                ' properties use ValoreUnsigned.
                Return Registri(NReg.DerivativeTime).ValoreUnsigned / 10
            End Get
            Set(ByVal Value As Single)
                If Value < 0 Then Value = 0
                If Value > 3600 Then Value = 3600
                Registri(NReg.DerivativeTime).ValoreUnsigned = CUShort(Value * 10)
            End Set
        End Property

        Public Property CycleTime() As Single
            Get
                ' Tenths are stored in the signed register, and the 1200 cap becomes 12000, inside
                ' the Short range. MinTimeHigh and MinTimeLow use the same scaling and cap.
                Return Registri(NReg.CycleTime).Valore / 10
            End Get
            Set(ByVal Value As Single)
                If Value < 0 Then Value = 0
                If Value > 1200 Then Value = 1200
                Registri(NReg.CycleTime).Valore = CShort(Value * 10)
            End Set
        End Property

        Public Property MinTimeHigh() As Single
            Get
                Return Registri(NReg.MinTimeHigh).Valore / 10
            End Get
            Set(ByVal Value As Single)
                If Value < 0 Then Value = 0
                If Value > 1200 Then Value = 1200
                Registri(NReg.MinTimeHigh).Valore = CShort(Value * 10)
            End Set
        End Property

        Public Property MinTimeLow() As Single
            Get
                Return Registri(NReg.MinTimeLow).Valore / 10
            End Get
            Set(ByVal Value As Single)
                If Value < 0 Then Value = 0
                If Value > 1200 Then Value = 1200
                Registri(NReg.MinTimeLow).Valore = CShort(Value * 10)
            End Set
        End Property

        Public Property SlewRateEnabled() As Boolean
            Get
                Dim r As Registro
                r = Registri(NReg.SlewRateEnabled)
                ' Bit 0 of its own register.
                Return r(0)
            End Get
            Set(ByVal Value As Boolean)
                Dim r As Registro
                r = Registri(NReg.SlewRateEnabled)
                r(0) = Value
            End Set
        End Property

        Public Property OutputSlewRate() As Single
            Get
                ' Stored unscaled, so CShort rounds fractions: 2.6 is written as 3 and reads back
                ' as 3.
                Return Registri(NReg.OutputSlewRate).Valore
            End Get
            Set(ByVal Value As Single)
                If Value < 0 Then Value = 0
                If Value > 100 Then Value = 100
                Registri(NReg.OutputSlewRate).Valore = CShort(Value)
            End Set
        End Property

        ' 34
        Default Public ReadOnly Property Errors(ByVal i As Integer) As Boolean
            Get
                ' As the Default property, zdaq(3) reads error bit 3. The index goes to the
                ' register unchecked, without the range test the RTU modules apply.
                Dim r As Registro
                r = Registri(NReg.Errors)
                Return r(i)
            End Get
        End Property

        ' 35-36
        Public ReadOnly Property CJ() As Single
            Get
                ' CJ through IN_Percent below are read-only floats measured by the module, each
                ' joined from its LSW and MSW registers.
                Return Converter.Shorts_To_Single(Registri(NReg.CJ_LSW).Valore, Registri(NReg.CJ_MSW).Valore)
            End Get
        End Property

        ' 37-38
        Public ReadOnly Property TC() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.TC_LSW).Valore, Registri(NReg.TC_MSW).Valore)
            End Get
        End Property

        ' 39-40
        Public ReadOnly Property TCT() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.TCT_LSW).Valore, Registri(NReg.TCT_MSW).Valore)
            End Get
        End Property

        ' 41-42
        Public ReadOnly Property RTDO() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.RTDO_LSW).Valore, Registri(NReg.RTDO_MSW).Valore)
            End Get
        End Property

        ' 43-44
        Public ReadOnly Property RTD() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.RTD_LSW).Valore, Registri(NReg.RTD_MSW).Valore)
            End Get
        End Property

        ' 45-46
        Public ReadOnly Property mA() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.mA_LSW).Valore, Registri(NReg.mA_MSW).Valore)
            End Get
        End Property

        ' 47-48
        Public ReadOnly Property V() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.V_LSW).Valore, Registri(NReg.V_MSW).Valore)
            End Get
        End Property

        ' 49-50
        Public ReadOnly Property RTD3() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.RTD3_LSW).Valore, Registri(NReg.RTD3_MSW).Valore)
            End Get
        End Property

        ' 51-52
        Public ReadOnly Property RTD4() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.RTD4_LSW).Valore, Registri(NReg.RTD4_MSW).Valore)
            End Get
        End Property

        ' 53-54
        Public ReadOnly Property POT() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.POT_LSW).Valore, Registri(NReg.POT_MSW).Valore)
            End Get
        End Property

        ' 55-56
        Public ReadOnly Property PV_F() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.PV_LSW).Valore, Registri(NReg.PV_MSW).Valore)
            End Get
        End Property

        ' 57-58
        Public ReadOnly Property OUT_F() As Single
            Get
                Return Converter.Shorts_To_Single(Registri(NReg.OUT_LSW).Valore, Registri(NReg.OUT_MSW).Valore)
            End Get
        End Property

        ' 59
        Public Property OUT_Manual() As Single
            Get
                ' The manual output is in hundredths and is clamped to 0 to 100 before storing, so
                ' 42.5 is written as 4250.
                Return CSng(Registri(NReg.OUT_MANUAL).Valore / 100)
            End Get
            Set(ByVal Value As Single)
                If Value < 0 Then Value = 0
                If Value > 100 Then Value = 100
                Registri(NReg.OUT_MANUAL).Valore = CShort(Value * 100)
            End Set
        End Property

        ' 60
        Public ReadOnly Property PV() As Single
            Get
                ' The scale depends on the input type. A raw 1234 reads as 1.234 for Current or
                ' Voltage, 12.34 for Millivoltmeter or Potentiometer, and 123.4 for every other
                ' type. InType is read again from its register for each comparison.
                Dim r As Short = Registri(NReg.PV).Valore
                If Me.InType = InTypeEnum.Current Then
                    Return CSng(r / 1000)
                ElseIf Me.InType = InTypeEnum.Voltage Then
                    Return CSng(r / 1000)
                ElseIf Me.InType = InTypeEnum.Millivoltmeter Then
                    Return CSng(r / 100)
                ElseIf Me.InType = InTypeEnum.Potentiometer Then
                    Return CSng(r / 100)
                Else
                    Return CSng(r / 10)
                End If
            End Get
        End Property


        ' 61
        Public ReadOnly Property OUT() As Single
            Get
                Dim r As Short = Registri(NReg.OUT).Valore
                ' Output is in thousandths: a raw 5000 gives 5.
                Return CSng(r / 1000)
            End Get
        End Property

        ' 62-63
        Public ReadOnly Property IN_Percent() As Single
            Get
                ' The float is scaled by 100, so 0.25 reads as 25.
                Return Converter.Shorts_To_Single(Registri(NReg.IN_Percent_LSW).Valore, Registri(NReg.IN_Percent_MSW).Valore) * 100
            End Get
        End Property

        ''' <summary>
        ''' Returns True only for the two manual modes, Manual_AO and Manual_DO.
        ''' </summary>
        Public Shared Function IsManual(ByVal lmode As FuncModeEnum) As Boolean
            Select Case lmode
                Case FuncModeEnum.Manual_AO, FuncModeEnum.Manual_DO
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        Public Shared Function IsDO(ByVal mode As Integer) As Boolean
            ' Takes an Integer so raw register bytes can be tested, and anything outside 0 to 5 is
            ' rejected before the cast. Of the valid modes, the three AO modes give False, and
            ' ConvPID_DO, ConvNoPID_DO and Manual_DO give True.
            If mode < FuncModeEnum.ConvPID_AO OrElse mode > FuncModeEnum.Manual_DO Then Return False

            Select Case CType(mode, FuncModeEnum)
                Case ZDAQPID.FuncModeEnum.ConvNoPID_AO, ZDAQPID.FuncModeEnum.ConvPID_AO, ZDAQPID.FuncModeEnum.Manual_AO
                    Return False
                Case Else
                    Return True
            End Select
        End Function

#End Region

        ''' <summary>
        ''' Declared UShort because the value is above the Short maximum of 32767.
        ''' </summary>
        Public Const CMD_RESET As UShort = 49568
    End Class

End Namespace

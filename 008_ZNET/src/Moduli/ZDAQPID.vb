Imports Landador.Utils.Converter

Namespace Moduli
''' <summary>
''' Classe per gestire gli attributi del modulo ZDAQPID e ZDAQLCD
''' </summary>
''' <remarks></remarks>
Public Class ZDAQPID
    Inherits Modulo

    'Comando AZZERAMENTO
    Public Const CMD_RESET As UShort = 49568

    'Comando Salva EEPROM
    Public Const CMD_SAVE_EEPROM As UShort = 48878


    ''' <summary>
    ''' Enumeration delle configurazioni
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum NReg
        ''' <summary>
        ''' Members are register indexes in declaration order. In each float pair the _MSW register
        ''' sits at the lower index, and the getters pass _LSW first, as the low word, to
        ''' Shorts_To_Single.
        ''' </summary>
        MachineID         '0
        FIRMWARE_VERSION  '1
        InType            '2
        OutType           '3
        FilterColdJunction '4
        RejectionBurn     '5
        ModalityPIDSign   '6
        IN_SS_MSW         '7
        IN_SS_LSW         '8
        IN_ES_MSW         '9
        IN_ES_LSW         '10
        OUT_SS_MSW        '11
        OUT_SS_LSW        '12
        OUT_ES_MSW        '13
        OUT_ES_LSW        '14
        LimSupMSW         '15
        LimSupLSW         '16
        LimInfMSW         '17
        LimInfLSW         '18
        OutFaultMSW       '19
        OutFaultLSW       '20
        SetPointMSW       '21
        SetPointLSW       '22
        Offset            '23
        PropBand          '24
        IntegralTime      '25
        DerivativeTime    '26
        CycleTime         '27
        MinTimeHigh       '28
        MinTimeLow        '29
        SlewRateEnabled   '30
        OutputSlewRate    '31
        ''' <summary>
        ''' One register, two fields: the network address in the high byte and the parity code in
        ''' the low two bits of the low byte.
        ''' </summary>
        AddressParity     '32
        ''' <summary>
        ''' Baud rate code in the high byte, response delay in the low byte.
        ''' </summary>
        BaudrateDelay     '33
        Command           '34
        Errors            '35
        CJ_MSW            '36
        CJ_LSW            '37
        TC_MSW            '38
        TC_LSW            '39
        TCT_MSW           '40
        TCT_LSW           '41
        RTDO_MSW          '42
        RTDO_LSW          '43
        RTD_MSW           '44
        RTD_LSW           '45
        mA_MSW            '46
        mA_LSW            '47
        V_MSW             '48
        V_LSW             '49
        RTD3_MSW          '50
        RTD3_LSW          '51
        RTD4_MSW          '52
        RTD4_LSW          '53
        POT_MSW           '54
        POT_LSW           '55
        PV_MSW            '56
        PV_LSW            '57
        OUT_MSW           '58
        OUT_LSW           '59
        OUT_MANUAL        '60
        PV                '61
        OUT               '62
        IN_Percent_MSW          '63
        IN_Percent_LSW          '64
    End Enum


#Region "Metodi e Proprieta'"

    ''' <summary>
    ''' [GET] - [SET] Stato del registro
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            ' Returns the index of the Command register, not its content.
            Return NReg.Command
        End Get
    End Property

    ''' <summary>
    ''' [GET] [SET] Indirizzo di rete
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Property IndirizzoReg() As Integer
        Get
            ' Only the high byte of AddressParity; the parity bits in the low byte are left as
            ' they are.
            Return Registri(NReg.AddressParity).HiByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.AddressParity).HiByte = value
        End Set
    End Property

    ''' <summary>
    ''' [GET] Velocit&agrave; di trasmissione della linea seriale.<br></br>
    ''' 0 : 1200bps<br></br>
    ''' 1 : 2400bps<br></br>
    ''' 2 : 4800bps(default)<br></br>
    ''' 3 : 9600bps<br></br>
    ''' 4 : 19200bps<br></br>
    ''' 5 : 38400bps<br></br>
    ''' 6 : 57600bps<br></br>
    ''' 7 : 115200bps<br></br>
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Property BaudRate() As Integer
        Get
            ' Code 0 to 7 in the high byte of BaudrateDelay; the delay in the low byte is
            ' untouched.
            Return Registri(NReg.BaudrateDelay).HiByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.BaudrateDelay).HiByte = value
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci il tipo di bit di parita'<br></br>
    ''' 0 : disegnabile (bit "0" fisso)<br></br>
    ''' 1 : disegnabile (bit "1" fisso)<br></br>
    ''' 2 : no bit di parita'<br></br>
    ''' 3 : bit di parita'
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Parity() As Integer
        Get
            ' Low two bits of the low byte, giving 0 to 3.
            Return Registri(NReg.AddressParity).LoByte Mod 4
        End Get
        Set(ByVal value As Integer)
            ' Keeps the upper six bits of the low byte and replaces the low two. Example: low byte
            ' 30 with value 1 gives 30 \ 4 = 7, then 1 + 7 * 4 = 29. Value must be 0 to 3: a
            ' larger one carries into the kept bits, and a sum over 255 makes CByte throw
            ' OverflowException.
            Dim result As Integer = Registri(NReg.AddressParity).LoByte \ 4
            Registri(NReg.AddressParity).LoByte = CByte(value + result * 4)
        End Set
    End Property

    ''' <summary>
    ''' [GET] [SET] Definisci tempo di risposta della lettura<br></br>
    ''' Valore ottale per un intervallo da 0 a 360 ms. con<br></br>
    ''' risoluzione di 5ms.
    ''' 0 : ritardo di risposta 0 ms
    ''' 255 : ritardo di risposta 1275 ms
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property RitardoComunicazione() As Integer
        Get
            ' Raw low byte, 0 to 255, not converted to milliseconds.
            Return Registri(NReg.BaudrateDelay).LoByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.BaudrateDelay).LoByte = value
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci la tipologia dell'ingresso analogico<br></br>
    ''' InType_Current : corrente 0-20mA<br></br>
    ''' InType_Voltage : voltage 0-1V<br></br>
    ''' InType_Pot : potenziometro +5V
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property InType() As InTypeEnum
        Get
            ' Register values outside 0 to 23 read as Current (below) or Millivoltmeter (above),
            ' the first and last InTypeEnum members.
            Dim value As Short = Registri(NReg.InType).Valore

            'se Y<0 o Y>23 va forzato a rispettivamente 0 e 23
            If value < 0 Then value = 0
            If value > 23 Then value = 23

            Return CType(value, InTypeEnum)
        End Get
        Set(ByVal value As InTypeEnum)
            ' The enum value is written unchanged as the register code, without the clamp the
            ' getter applies.
            Registri(NReg.InType).Valore = value
        End Set
    End Property

    Public Property OutType() As OutTypeEnum
        Get

            ' Bit 8 wins over bit 12. With both set the output reads as Voltage, which is why the
            ' Voltage case below need not clear bit 12.
            If (Registri(NReg.OutType)(8)) Then
                Return OutTypeEnum.Voltage
            ElseIf (Registri(NReg.OutType)(12)) Then
                Return OutTypeEnum.CurrentPassive
            Else
                Return OutTypeEnum.CurrentActive
            End If
        End Get
        Set(ByVal value As OutTypeEnum)
            ' Bit 0 (OutputLimiter) shares this register and is never touched here.
            Select Case value
                Case OutTypeEnum.Voltage
                    Registri(NReg.OutType)(8) = True

                Case OutTypeEnum.CurrentActive
                    Registri(NReg.OutType)(8) = False
                    Registri(NReg.OutType)(12) = False

                Case OutTypeEnum.CurrentPassive
                    Registri(NReg.OutType)(8) = False
                    Registri(NReg.OutType)(12) = True
            End Select
        End Set
    End Property

    Public Property  OutputLimiter() As Boolean
        Get
            Return Registri(NReg.OutType)(0)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.OutType)(0) = value
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Compensazione giunto freddo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CompensazioneGiuntoFreddo() As Boolean
        Get
            ' Bit 8 of FilterColdJunction; the filter value occupies the low byte of the same
            ' register.
            Return Registri(NReg.FilterColdJunction)(8)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.FilterColdJunction)(8) = value
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci Tempo di Risposta dell'uscita
    ''' 0 : nessun filtro
    ''' (value) : tempo di risposta = (value) valore di [0, 19]
    ''' I valori superiori a 19 saranno forzati a 19
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Filter() As Integer
        Get
            ' The low byte ranges 0 to 255; anything above 19 reads as 19.
            Dim valore As Integer = Registri(NReg.FilterColdJunction).LoByte
            'se Y>19 va forzato a 19
            If valore > 19 Then valore = 19
            Return valore
        End Get
        Set(ByVal value As Integer)
            ' Clamping to 0..19 before CByte means negative or large inputs never raise
            ' OverflowException.
            If value < 0 Then value = 0
            If value > 19 Then value = 19
            Registri(NReg.FilterColdJunction).LoByte = CByte(value)
        End Set
    End Property


    Public Property Rejection() As RejectionEnum
        Get
            ' Bits 8 and 9 encode the rejection. Both clear means 50 Hz, bit 8 means 60 Hz and
            ' wins if both are set, and bit 9 alone means no rejection.
            If (Registri(NReg.RejectionBurn)(8)) Then
                Return RejectionEnum.Hz60
            ElseIf (Registri(NReg.RejectionBurn)(9)) Then
                Return RejectionEnum.NoRejection
            Else
                Return RejectionEnum.Hz50
            End If
        End Get
        Set(ByVal value As RejectionEnum)
            Select Case value
                Case RejectionEnum.Hz50
                    Registri(NReg.RejectionBurn)(8) = False
                    Registri(NReg.RejectionBurn)(9) = False
                Case RejectionEnum.Hz60
                    Registri(NReg.RejectionBurn)(8) = True
                    Registri(NReg.RejectionBurn)(9) = False
                Case RejectionEnum.NoRejection
                    Registri(NReg.RejectionBurn)(8) = False
                    Registri(NReg.RejectionBurn)(9) = True
            End Select
        End Set
    End Property

    Public Property BurnOut() As Boolean
        Get
            ' Bit 0 of the same register as Rejection.
            Return Registri(NReg.RejectionBurn)(0)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.RejectionBurn)(0) = value
        End Set
    End Property



    ''' <summary>
    ''' [GET] - [SET] Definisci la modalita' PID<br></br>
    ''' 0 : Controllo PID corrente<br></br>
    ''' 1 : Controllo PID corrente per End Drill Rod<br></br>
    ''' 2 : Controllo PID Tempo Ritardo<br></br>
    ''' 3 : Controllo PID Tempo Ritardo per End Drill Rod<br></br>
    ''' 4 : Controllo Manuale<br></br>
    ''' 5 : Controllo Manuale Tempo Ritardo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FuncMode() As FuncModeEnum
        Get
            ' The mode code is the high byte; values above 5 read as Manual_DO.
            Dim value As Byte = Registri(NReg.ModalityPIDSign).HiByte

            'se Y<0 o Y>5 va forzato a rispettivamente 0 e 5
            If value < 0 Then value = 0
            If value > 5 Then value = 5

            Return CType(value, FuncModeEnum)
        End Get
        Set(ByVal value As FuncModeEnum)
            ' Written as is, without clamping; the low byte (PID_Sign) is kept.
            Registri(NReg.ModalityPIDSign).HiByte = value
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci il tipo di controllo<br></br>
    ''' 0 : caso riscaldamento con segnale inverso<br></br>
    ''' 1 : caso raffreddamento con segnale diretto
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PID_Sign() As PID_SignEnum
        Get
            ' Any low byte above 1 reads as DirectCooling.
            Dim valore As Byte = Registri(NReg.ModalityPIDSign).LoByte
            'se Y>1 va forzato a 1
            If valore > 1 Then valore = 1
            Return CType(valore, PID_SignEnum)
        End Get
        Set(ByVal value As PID_SignEnum)
            Registri(NReg.ModalityPIDSign).LoByte = value
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci il valore in Floating Point del valore caratteristico di ingresso<br></br>
    ''' corrispondente al valore zero, rispettivamente alla temperatura o alla tensione<br></br>
    '''  o corrente.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IN_SS() As Single
        Get
            ' Low word from IN_SS_LSW, high word from IN_SS_MSW. Every float pair in this class
            ' uses this order.
            Return Shorts_To_Single(Registri(NReg.IN_SS_LSW).Valore, Registri(NReg.IN_SS_MSW).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.IN_SS_LSW).Valore = LoShort(value)
            Registri(NReg.IN_SS_MSW).Valore = HiShort(value)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci il valore in Floating Point del valore caratteristico di ingresso<br></br>
    ''' corrispondente al fondo scala, rispettivamente alla temperatura o alla tensione<br></br>
    ''' o corrente.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IN_ES() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.IN_ES_LSW).Valore, Registri(NReg.IN_ES_MSW).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.IN_ES_LSW).Valore = LoShort(value)
            Registri(NReg.IN_ES_MSW).Valore = HiShort(value)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci il valore in Floating Point del valore caratteristico di uscita<br></br>
    ''' corrispondente al valore zero, rispettivamente alla temperatura o alla tensione<br></br>
    ''' o corrente.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property OUT_SS() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.OUT_SS_LSW).Valore, Registri(NReg.OUT_SS_MSW).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.OUT_SS_LSW).Valore = LoShort(value)
            Registri(NReg.OUT_SS_MSW).Valore = HiShort(value)
        End Set
    End Property


    ''' <summary>
    ''' [GET] - [SET] Definisci il valore in Floating Point del valore caratteristico di uscita<br></br>
    ''' corrispondente al fondo scala, rispettivamente alla temperatura o alla tensione<br></br>
    ''' o corrente.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property OUT_ES() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.OUT_ES_LSW).Valore, Registri(NReg.OUT_ES_MSW).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.OUT_ES_LSW).Valore = LoShort(value)
            Registri(NReg.OUT_ES_MSW).Valore = HiShort(value)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci il valore in Floating Point della soglia superiore del setpoint
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property LimSup() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.LimSupLSW).Valore, Registri(NReg.LimSupMSW).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.LimSupLSW).Valore = LoShort(value)
            Registri(NReg.LimSupMSW).Valore = HiShort(value)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci il valore in Floating Point della soglia inferiore del setpoint
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property LimInf() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.LimInfLSW).Valore, Registri(NReg.LimInfMSW).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.LimInfLSW).Valore = LoShort(value)
            Registri(NReg.LimInfMSW).Valore = HiShort(value)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci il valore in Floating Point del valore caratteristico di uscita dopo una istruzione<br></br>
    ''' di malfunzionamento (comunicazione errata, indirizzo errato, pulsante di comando):<br></br>
    ''' 0 : uscita = valore zero
    ''' x : uscita = x, dove x = valore positivo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property OutFault() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.OutFaultLSW).Valore, Registri(NReg.OutFaultMSW).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.OutFaultLSW).Valore = LoShort(value)
            Registri(NReg.OutFaultMSW).Valore = HiShort(value)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci il valore in Floating Point del SetPoint (Riferimento) che e'<br></br>
    ''' preso in considerazione dal miniservo modulo come punto base per il calcolo del segnale<br></br>
    ''' di uscita
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SetPoint() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.SetPointLSW).Valore, Registri(NReg.SetPointMSW).Valore)
        End Get
        Set(ByVal value As Single)
            Registri(NReg.SetPointLSW).Valore = LoShort(value)
            Registri(NReg.SetPointMSW).Valore = HiShort(value)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci il parametro di offset
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Offset() As Single
        Get
            ' Stored in hundredths, e.g. register 2550 reads as 25.5.
            Return CType(Registri(NReg.Offset).Valore / 100, Single)
        End Get
        Set(ByVal value As Single)
            ' Clamped to 0..100, so the stored value is at most 10000.
            If value < 0 Then value = 0
            If value > 100 Then value = 100
            Registri(NReg.Offset).Valore = CType(value * 100, Short)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci il parametro di Banda Proporzionale vedi offset<br></br>
    ''' 0 : on/off<br></br>
    ''' (valore) : differenziale = (valore), dove (valore) = [0, 100]
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PropBand() As Short
        Get
            Return Registri(NReg.PropBand).Valore
        End Get
        Set(ByVal value As Short)
            If value < 0 Then value = 0
            If value > 100 Then value = 100
            Registri(NReg.PropBand).Valore = value
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci il tempo espresso in secondi del parametro Integral Time<br></br>
    ''' 0 : integrazione disabilitata<br></br>
    ''' 1 - 3600 : tempo espresso in secondi della funzione integrativa
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property IntegralTime() As Single
        Get
            ' Stored in tenths of a second, e.g. 12.5 s is written as 125.
            Return CType(Registri(NReg.IntegralTime).ValoreUnsigned / 10, Single)
        End Get
        Set(ByVal value As Single)
            If value < 0 Then value = 0
            If value > 3600 Then value = 3600
            ' CUShort rounds to the nearest integer, halves to even. Example: 0.25 s
            ' becomes 2.5 and is stored as 2.
            Registri(NReg.IntegralTime).ValoreUnsigned = CUShort(value * 10)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci il tempo espresso in secondi del parametro Derivative Time<br></br>
    ''' 0 : derivazione disabilitata<br></br>
    ''' 1 - 3600 : tempo espresso in secondi della funzione derivativa.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DerivativeTime() As Single
        Get
            Return CType(Registri(NReg.DerivativeTime).ValoreUnsigned / 10, Single)
        End Get
        Set(ByVal value As Single)
            If value < 0 Then value = 0
            If value > 3600 Then value = 3600
            Registri(NReg.DerivativeTime).ValoreUnsigned = CUShort(value * 10)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci il parametro del Periodo di sollecitazione in secondi
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CycleTime() As Single
        Get
            ' Tenths of a second, clamped to 0..1200 s, so at most 12000 is stored.
            Return CType(Registri(NReg.CycleTime).Valore / 10, Single)
        End Get
        Set(ByVal value As Single)
            If value < 0 Then value = 0
            If value > 1200 Then value = 1200
            Registri(NReg.CycleTime).Valore = CType(value * 10, Short)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci in secondi il tempo minimo ad alto livello del parametro Periodo<br></br>
    ''' di sollecitazione in caso di controllo PID
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property MinTimeHigh() As Single
        Get
            ' Same tenths encoding and 0..1200 s clamp as CycleTime.
            Return CType(Registri(NReg.MinTimeHigh).Valore / 10, Single)
        End Get
        Set(ByVal value As Single)
            If value < 0 Then value = 0
            If value > 1200 Then value = 1200
            Registri(NReg.MinTimeHigh).Valore = CType(value * 10, Short)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci in secondi, il tempo minimo a basso livello del parametro Periodo<br></br>
    ''' di sollecitazione in caso di controllo PID con uscite relè / open collector.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property MinTimeLow() As Single
        Get
            ' Same tenths encoding and 0..1200 s clamp as MinTimeHigh.
            Return CType(Registri(NReg.MinTimeLow).Valore / 10, Single)
        End Get
        Set(ByVal value As Single)
            If value < 0 Then value = 0
            If value > 1200 Then value = 1200
            Registri(NReg.MinTimeLow).Valore = CType(value * 10, Short)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci la rapidita' di variazione del segnale di uscita per la modalita'<br></br>
    ''' di controllo PID<br></br>
    ''' 0 : slew rate disabilitato<br></br>
    ''' bit15 … bit1 : non usati<br></br>
    ''' bit0 : abilita/disabilita la funzione di rate variazione del sig di uscita<br></br>
    ''' 0 = disabilitata<br></br>
    ''' 1 = abilitata
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SlewRateEnabled() As Boolean
        Get
            Return Registri(NReg.SlewRateEnabled)(0)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.SlewRateEnabled)(0) = value
        End Set
    End Property

    ''' <summary>
    ''' [GET] - [SET] Valore in Integer della rapidita' con la quale avra' luogo lo slew rate<br></br>
    ''' espressa in % del fondo scala in uscita per secondo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property OutputSlewRate() As Single
        Get
            ' Whole percent per second; the setter rounds fractions when converting to Short.
            Return CType(Registri(NReg.OutputSlewRate).Valore, Single)
        End Get
        Set(ByVal value As Single)
            If value < 0 Then value = 0
            If value > 100 Then value = 100
            Registri(NReg.OutputSlewRate).Valore = CType(value, Short)
        End Set
    End Property

    ''' <summary>
    ''' [GET] - Indica se e' presnete un errore
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Default Public ReadOnly Property Errors(ByVal i As Integer) As Boolean
        Get
            ' Bit i of the Errors register; i is used directly as the bit index.
            Return Registri(NReg.Errors)(i)
        End Get
    End Property

    ''' <summary>
    ''' [GET] - Legge il valore in floating point sul registro della coppia termica
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property CJ() As Single
        Get
            ' This and the read-only float pairs down to OUT_F all take LSW as the low word and
            ' MSW as the high word.
            Return Shorts_To_Single(Registri(NReg.CJ_LSW).Valore, Registri(NReg.CJ_MSW).Valore)
        End Get
    End Property

    ''' <summary>
    ''' [GET] - Legge il valore in floating point sul registro della coppia termica
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property TC() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.TC_LSW).Valore, Registri(NReg.TC_MSW).Valore)
        End Get
    End Property

    ''' <summary>
    ''' [GET] - Legge il valore in floating point sul registro della coppia termica
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property TCT() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.TCT_LSW).Valore, Registri(NReg.TCT_MSW).Valore)
        End Get
    End Property

    ''' <summary>
    ''' [GET] - Legge il valore in floating point sul registro della coppia termica
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property RTDO() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.RTDO_LSW).Valore, Registri(NReg.RTDO_MSW).Valore)
        End Get
    End Property

    ''' <summary>
    ''' [GET] - Legge il valore in floating point sul registro della coppia termica
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property RTD() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.RTD_LSW).Valore, Registri(NReg.RTD_MSW).Valore)
        End Get
    End Property

    ''' <summary>
    ''' [GET] - Legge il valore in floating point sul registro della coppia termica
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property mA() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.mA_LSW).Valore, Registri(NReg.mA_MSW).Valore)
        End Get
    End Property

    ''' <summary>
    ''' [GET] - Legge il valore in floating point sul registro della coppia termica
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property V() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.V_LSW).Valore, Registri(NReg.V_MSW).Valore)
        End Get
    End Property

    ''' <summary>
    ''' [GET] - Legge il valore in floating point sul registro della coppia termica
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property RTD3() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.RTD3_LSW).Valore, Registri(NReg.RTD3_MSW).Valore)
        End Get
    End Property

    ''' <summary>
    ''' [GET] - Legge il valore in floating point sul registro della coppia termica
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property RTD4() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.RTD4_LSW).Valore, Registri(NReg.RTD4_MSW).Valore)
        End Get
    End Property

    ''' <summary>
    ''' [GET] - Legge il valore in floating point sul registro della coppia termica
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property POT() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.POT_LSW).Valore, Registri(NReg.POT_MSW).Valore)
        End Get
    End Property

    ''' <summary>
    ''' [GET] - Legge il valore in floating point sul registro della coppia termica
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property PV_F() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.PV_LSW).Valore, Registri(NReg.PV_MSW).Valore)
        End Get
    End Property

    ''' <summary>
    ''' [GET] - Legge il valore in floating point sul registro della coppia termica
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OUT_F() As Single
        Get
            Return Shorts_To_Single(Registri(NReg.OUT_LSW).Valore, Registri(NReg.OUT_MSW).Valore)
        End Get
    End Property

    ''' <summary>
    ''' [GET] - [SET] Definisci il parametro del Periodo di sollecitazione in secondi
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property OUT_Manual() As Single
        Get
            ' Stored in hundredths and clamped to 0..100, e.g. 42.5 is written as 4250.
            Return CType(Registri(NReg.OUT_MANUAL).Valore / 100, Single)
        End Get
        Set(ByVal value As Single)
            If value < 0 Then value = 0
            If value > 100 Then value = 100
            Registri(NReg.OUT_MANUAL).Valore = CType(value * 100, Short)
        End Set
    End Property


    ''' <summary>
    ''' [GET] - Valore in Integer del segnale in ingresso
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property PV() As Single
        Get
            ' The scale depends on InType, which reads the InType register, so both registers must
            ' be current. Example: 235 with InType TC_K reads as 23.5.
            Dim lValue As Single
            Dim i As Short = Registri(NReg.PV).Valore

            ' Current and Voltage are in thousandths, Millivoltmeter and Potentiometer in
            ' hundredths, and every other type in tenths. The register is signed, so Current spans
            ' -32.768 to 32.767.
            If CShort(InType) = CShort(InTypeEnum.Current) Then
                lValue = i / 1000
            ElseIf InType = InTypeEnum.Voltage Then
                lValue = i / 1000
            ElseIf InType = InTypeEnum.Millivoltmeter Then
                lValue = i / 100
            ElseIf InType = InTypeEnum.Potentiometer Then
                lValue = i / 100
            Else
                lValue = i / 10
            End If

            Return lValue
        End Get
    End Property

    ''' <summary>
    ''' [GET] - Valore in Integer del segnale in uscita espresso in Volt
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property OUT() As Single
        Get
            ' Signed thousandths, e.g. 5000 reads as 5.0.
            Return (CType(Registri(NReg.OUT).Valore / 1000, Single))
        End Get
    End Property

    ''' <summary>
    ''' [GET] - Rappresenta il valore del segnale in ingresso espresso in termini percentuali. Vale 100% in corrispondenza del range completo<br></br>
    ''' di ingresso dello strumento. <br></br>
    ''' Nota : In caso di Tipo di ingresso "Temperatura" e quindi valori con unita' misura in Celsius, questo valore NON e' calcolabile. <br></br>
    ''' Per Potenziometro IN Percent max valore 100% (potenziometro resistenza meno di  100 ohm ) , min 0% ( resistenza pot. sopra 5000 ohm )<br></br>
    ''' Per Corrente, min 0% e max 100% , cioe' 0 per 20 mA <br></br>
    ''' Per Voltmetro, min 0% e max 100% , cioe' per 1 Volt, da 0 o 1000 mVolt (o -1000 mVolt) <br></br>
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IN_Percent() As Single
        Get
            ' The float is a fraction of full range, scaled by 100, e.g. 0.25 reads as 25.
            Return (100 * Shorts_To_Single(Registri(NReg.IN_Percent_LSW).Valore, Registri(NReg.IN_Percent_MSW).Valore))
        End Get
    End Property
#End Region


    ''' <summary>
    ''' Member values 0 to 23 are the InType register codes, read and written directly, so the order
    ''' must not change.
    ''' </summary>
    Enum InTypeEnum As Short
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
    ''' Not register codes: OutType maps these to bits 8 and 12 of the OutType register.
    ''' </summary>
    Enum OutTypeEnum As Short
        CurrentActive
        CurrentPassive
        Voltage
    End Enum

    ''' <summary>
    ''' Not register codes: Rejection maps these to bits 8 and 9 of RejectionBurn.
    ''' </summary>
    Enum RejectionEnum As Short
        Hz50
        Hz60
        NoRejection
    End Enum

    ''' <summary>
    ''' Values 0 to 5 are the high-byte codes read by FuncMode and tested by IsDO.
    ''' </summary>
    Enum FuncModeEnum As Byte
        ConvPID_AO
        ConvNoPID_AO
        ConvPID_DO
        ConvNoPID_DO
        Manual_AO
        Manual_DO
    End Enum

    ''' <summary>
    ''' Values 0 and 1 are the low-byte codes of ModalityPIDSign.
    ''' </summary>
    Enum PID_SignEnum As Byte
        ReverseHeating
        DirectCooling
    End Enum

#Region "Funzioni di CLASSE"

    ''' <summary>
    ''' Ritorna vero se la modalita' e' manuale
    ''' </summary>
    ''' <param name="lmode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function IsManual(ByVal lmode As FuncModeEnum) As Boolean
        ' Only the two manual modes count; every Conv mode returns False.
        Return lmode = FuncModeEnum.Manual_AO OrElse lmode = FuncModeEnum.Manual_DO
    End Function

    ''' <summary>
    ''' Ritorna vero se la modalita' e' digitale o analogica
    ''' </summary>
    ''' <param name="mode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function IsDO(ByVal mode As Integer) As Boolean

        ' Codes outside 0 to 5 are reported as not digital.
        If mode < 0 OrElse mode > 5 Then Return False

        Dim m As FuncModeEnum = CType(mode, FuncModeEnum)

        ' The three _AO modes are analogue; ConvPID_DO, ConvNoPID_DO and Manual_DO return True.
        If (m = FuncModeEnum.ConvPID_AO OrElse m = FuncModeEnum.ConvNoPID_AO OrElse m = FuncModeEnum.Manual_AO) Then
            Return False
        Else
            Return True
        End If
    End Function


#End Region
End Class
End Namespace

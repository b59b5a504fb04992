Namespace Moduli
''' <summary>
''' Ten-output module with diagnostics. Unlike the other modules, the address sits in the high byte
''' of COM_CONF1 and the baud code in COM_CONF2.
''' </summary>
Public Class Z10DOUT
    Inherits Modulo

    Public Enum NReg
        MTYPEVERS
        STATUS
        OUTPUTS
        DIAGNOSTICS
        DEFAULT_OUTPUTS
        OPENED_OUTPUTS
        SHORTED_OUTPUTS
        HOT_OUTPUTS
        VAL_VALUE
        COM_CONF1
        COM_CONF2
        SYS_CONF
        SAFETY_TIMEOUT
        RESERVED
        OPENED_MASK
        SYS_CONF2
        FIRMWARE_VERSION
    End Enum

    ''' <summary>
    ''' Bit positions in the STATUS register; bits 4 and 5 are unnamed.
    ''' </summary>
    Public Enum STATUS_FLAG
        Cortocircuito
        Aperta
        Sovratemperatura
        Errori
        SottoSoglia = 6
    End Enum

    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            Return NReg.STATUS
        End Get
    End Property

    Public Overrides Property IndirizzoReg() As Integer
        Get
            Return Registri(NReg.COM_CONF1).HiByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.COM_CONF1).HiByte = value
        End Set
    End Property

    Public Property Parity() As Integer
        Get
            ' Parity is the low two bits of the low byte, and the setter keeps the upper six. With
            ' LoByte 45 and value 2, Temp is 11 and the result is 46. A value above 3 would change
            ' the upper bits.
            Return Registri(NReg.COM_CONF1).LoByte Mod 4
        End Get
        Set(ByVal value As Integer)
            Dim Temp As Integer = Registri(NReg.COM_CONF1).LoByte \ 4
            Registri(NReg.COM_CONF1).LoByte = value + (Temp * 4)
        End Set
    End Property

    Public Property RitardoComunicazione() As Integer
        Get
            Return Registri(NReg.COM_CONF2).LoByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.COM_CONF2).LoByte = value
        End Set
    End Property

    Public Overrides Property BaudRate() As Integer
        Get
            ' The baud code is the low three bits of the high byte. The setter keeps the upper
            ' five bits, so the value must be 0-7.
            Return Registri(NReg.COM_CONF2).HiByte Mod 8
        End Get
        Set(ByVal value As Integer)
            Dim Temp As Integer = Registri(NReg.COM_CONF2).HiByte \ 8
            Registri(NReg.COM_CONF2).HiByte = value + (Temp * 8)
        End Set
    End Property

    ''' <summary>
    ''' tensione in volt
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Tensione() As Double
        Get
            ' The raw value is in tenths of a volt: 240 reads as 24.0 V.
            Return Registri(NReg.VAL_VALUE).Valore / 10
        End Get
    End Property

    ' SYS_CONF
    Public Property ResetTimeout() As Boolean
        Get
            Return Registri(NReg.SYS_CONF)(0)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.SYS_CONF)(0) = value
        End Set
    End Property


    Public Property FailLed() As Boolean
        Get
            Return Registri(NReg.SYS_CONF)(1)
        End Get
        Set(ByVal value As Boolean)
            Registri(NReg.SYS_CONF)(1) = value
        End Set
    End Property

    Public Property ModoLed() As Integer
        Get
            ' Only the low two bits are read, but the setter writes the whole high byte, clearing
            ' its upper six bits.
            Return (Registri(NReg.SYS_CONF).HiByte) And 3
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.SYS_CONF).HiByte = value And 3
        End Set
    End Property

    ' indicatore di stato e malfunzionamento
    ' lo status register è registro solo in lettura. La scrittura in memoria locale
    ' settando il bit non farà scrivere sull'apparecchio, ma crea solo disagio, quindi
    ' gestire solo la lettura. Il lato locale può non aggiornare lo status register ma
    ' può non propagarlo nei registri locali
    Default Public Property StatusFlag(ByVal f As STATUS_FLAG) As Boolean
        Get
            Return Registri(NReg.STATUS)(f)
        End Get
        Set(value As Boolean)
            Registri(NReg.STATUS)(f) = value
        End Set
    End Property

    ''' <summary>
    ''' Raw units are thirtieths of a second, and the setter stores value * 30. Raw 0 reads as 0,
    ''' any raw value below 150 reads as 5, and otherwise the result is raw / 30, so 300 reads as
    ''' 10. A write of 2 s stores 60 and reads back as 5.
    ''' </summary>
    Public Property SafetyTimeout() As Double
        Get
            Dim Result As Double
            Select Case Registri(NReg.SAFETY_TIMEOUT).Valore
                Case 0 : Result = 0
                Case Is < 150 : Result = 5
                Case Else
                    'N*50ms in quinti di secondo
                    ' era messo un overflow del campo, ma un timeout con quei valori non è concepibile
                    ' togliendo il Integer cast funziona
                    Result = (Registri(NReg.SAFETY_TIMEOUT).Valore * 100L) / 30 / 100
            End Select

            Return Result
        End Get
        Set(ByVal value As Double)
            'quinti di secondo [ (x*30)/100 * 1/5 ]
            Registri(NReg.SAFETY_TIMEOUT).Valore = value * 30
        End Set
    End Property

    Public Property ValThreshold() As Double
        Get
            Return Registri(NReg.SYS_CONF2).LoByte / 10
        End Get
        Set(ByVal value As Double)
            'decivolt (0-180 V)
            Dim i As Integer = value * 10
            ' Tenths of a volt clamped to one byte, giving 0-25.5 V; 12.5 V stores 125. The
            ' Double-to-Integer conversion rounds rather than truncates.
            If i > 255 Then i = 255
            If i < 0 Then i = 0
            Registri(NReg.SYS_CONF2).LoByte = i
        End Set
    End Property

    Public Property RitardoCortocircuito() As Double
        Get
            Return Registri(NReg.SYS_CONF2).HiByte / 30
        End Get
        Set(ByVal value As Double)
            'trentesimi di secondo da 0-8.50s (valore max 255 decimi e 0 min)
            Dim i As Integer = value * 30
            ' Thirtieths of a second clamped to one byte, giving 0-8.5 s; 0.5 s stores 15.
            If i > 255 Then i = 255
            If i < 0 Then i = 0
            Registri(NReg.SYS_CONF2).HiByte = i
        End Set
    End Property

End Class
End Namespace

' Maps a PID controller module's registers onto Modulo's Registri. It uses the same input block as
' ZDAQ (CNFIN_TFILTRO plus the scale and trim registers), followed by timeout, control parameters,
' output limits and the measured values. Properties split the shared registers into bytes or bits.
' GetScalatura reports the ISCALA..FSCALA range only for the VALUT register.
Namespace Moduli
Public Class ZPID
    Inherits Modulo

    ''' <summary>
    ''' Positions run from 0. Compared with ZDAQ, TIMEOUT at 9 shifts EPRFLG to 10 and VALUT to 19,
    ''' and STATUS is 21.
    ''' </summary>
    Enum NReg
        MTYPEVERS
        CNFIN_TFILTRO
        FSCAM
        ISCAM
        FSCALA
        ISCALA
        STRIM
        ZTRIM
        BAUDR
        TIMEOUT
        EPRFLG
        SETPOINT
        GAIN
        INTTIME
        DERTIME
        MANRST
        OUTHLIM
        OUTLLIM
        OUTPUT
        VALUT
        VALLIN
        STATUS
    End Enum

    'ENUM flags in EPRFLG
    Enum EPRFLG
        ''' <summary>
        ''' These are bits 2 and 8-15 of EPRFLG; bits 0, 1 and 3-7 have no name here.
        ''' </summary>
        RitardoRisposta = 2
        EstrazioneRadice = 8
        RotturaSensore
        Automatico
        AzioneInversa
        RipristinoRegistri
        Output4_20
        QuattroFili
        ResetTimer
    End Enum

    Default Public Property Flag(ByVal f As EPRFLG) As Boolean
        Get
            Return Registri(NReg.EPRFLG)(f)
        End Get
        Set(value As Boolean)
            Registri(NReg.EPRFLG)(f) = value
        End Set
    End Property

    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            ' Returns the position of STATUS (21), not its contents.
            Return NReg.STATUS
        End Get
    End Property

    Public Overrides Property IndirizzoReg() As Integer
        Get
            ' The address is the low byte of BAUDR and the baud code is the high byte.
            Return Registri(NReg.BAUDR).LoByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.BAUDR).LoByte = value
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

    Public Property Filtro() As Integer
        Get
            ' The filter is the low byte of CNFIN_TFILTRO and the input type is the high byte.
            Return Registri(NReg.CNFIN_TFILTRO).LoByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.CNFIN_TFILTRO).LoByte = value
        End Set
    End Property

    ' Tipo 4-20 volt = 0
    Public Property TipoIngresso() As Integer
        Get
            ' The input type is stored one above its public value: type 0 is written as 1, and a
            ' zero byte reads back as -1.
            Return Registri(NReg.CNFIN_TFILTRO).HiByte - 1
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.CNFIN_TFILTRO).HiByte = value + 1
        End Set
    End Property


    Public ReadOnly Property StatusErrProgrammazione() As Boolean
        Get
            ' Bits 8-15 of STATUS are error flags; the last two, bits 14 and 15, cover the output
            ' side.
            Return Registri(NReg.STATUS)(8)
        End Get
    End Property
    Public ReadOnly Property StatusErrInputOverflow() As Boolean
        Get
            Return Registri(NReg.STATUS)(9)
        End Get
    End Property

    Public ReadOnly Property StatusErrInputUnderflow() As Boolean
        Get
            Return Registri(NReg.STATUS)(10)
        End Get
    End Property
    Public ReadOnly Property StatusErrBurnOut() As Boolean
        Get
            Return Registri(NReg.STATUS)(11)
        End Get
    End Property
    Public ReadOnly Property StatusErrEEPROM() As Boolean
        Get
            Return Registri(NReg.STATUS)(12)
        End Get
    End Property
    Public ReadOnly Property StatusErrADConverter() As Boolean
        Get
            Return Registri(NReg.STATUS)(13)
        End Get
    End Property

    Public ReadOnly Property StatusErrOutputOverflow() As Boolean
        Get
            Return Registri(NReg.STATUS)(14)
        End Get
    End Property
    Public ReadOnly Property StatusErrOutputUnderflow() As Boolean
        Get
            Return Registri(NReg.STATUS)(15)
        End Get
    End Property



    ' La funzione standard getScalatura usa le letture delle scalature definite nel DAQ
    ' Le letture S400 hanno la scalatura FSCam e ISCam, ma senza offset
    ' La scalatura del DAQ è poi specificata poi in basi alla tipologia (100 letture max)
    ' e larghezza dell'indicatore S400.
    Public Overrides Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
        'Ovverride scalatura analogici EES400 = Letture S400
        If varNumber = 19 Then
            ' 19 is VALUT's position in NReg, and only that register gets the unchanged ISCALA and
            ' FSCALA values.
            isOk = True
            valIS = Registri(NReg.ISCALA).Valore
            valFS = Registri(NReg.FSCALA).Valore
        Else
            ' Any other register number gets isOk False and a 0..0 range.
            isOk = False
            valIS = 0
            valFS = 0
        End If
    End Sub

End Class
End Namespace

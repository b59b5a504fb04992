' Maps an analog acquisition module's registers onto Modulo's Registri. Configuration bits sit in
' EPRFLG, input type and filter share CNFIN_TFILTRO, address and baud code share BAUDR, and error
' bits are read from STATUS. GetScalatura overrides the base version so that only the VALUT
' register reports the ISCALA..FSCALA range.
Imports Landador.Configurazione

Namespace Moduli
Public Class ZDAQ
    Inherits Modulo

    ''' <summary>
    ''' Positions run from 0 in declaration order; VALUT is 10 and STATUS is 12.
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
        EPRFLG
        VALUT
        VALLIN
        STATUS
    End Enum


    ''' <summary>
    ''' These are bit numbers inside the EPRFLG register; bits without a name here are not exposed.
    ''' </summary>
    Enum EPRFLG
        RitardoRisposta = 2
        ParityAttiva
        ParityDispari
        EstrazioneRadice = 8
        RotturaSensore
        QuattroFili = 14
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
            ' Returns the position of STATUS (12), not its contents.
            Return NReg.STATUS
        End Get
    End Property

    Public Overrides Property IndirizzoReg() As Integer
        Get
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
            ' The filter setting is the low byte of CNFIN_TFILTRO; the high byte holds the input
            ' type.
            Return Registri(NReg.CNFIN_TFILTRO).LoByte
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.CNFIN_TFILTRO).LoByte = value
        End Set
    End Property

    ' Tipo 4-20 volt = 0
    ' ATTENZIONE: se immagazzinato in file, nella sezione ANALOGICI va memorizzato come 0-20V o 4-20mA
    Public Property TipoIngresso() As Integer
        Get
            ' The input type is stored one higher than its public value, so type 0 is written as 1
            ' and a zero byte reads back as -1.
            Return Registri(NReg.CNFIN_TFILTRO).HiByte - 1
        End Get
        Set(ByVal value As Integer)
            Registri(NReg.CNFIN_TFILTRO).HiByte = value + 1
        End Set
    End Property


    Public ReadOnly Property StatusErrProgrammazione() As Boolean
        Get
            ' The error flags are bits 8-13 of STATUS.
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

    ' La funzione standard getScalatura usa le letture delle scalature definite nel DAQ
    ' Le letture S400 hanno la scalatura FSCamp e ISCamp, ma senza offset
    ' La scalatura del DAQ è specificata poi in basi alla tipologia (100 letture max) della larghezza
    ' del'indicatore S400.
    Public Overrides Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
        'Ovverride scalatura analogici EES400 = Letture S400
        If varNumber = 10 Then
            ' 10 is VALUT's position in NReg, and its range comes unchanged from ISCALA and
            ' FSCALA.
            isOk = True
            valIS = Registri(NReg.ISCALA).Valore
            valFS = Registri(NReg.FSCALA).Valore
        Else
            ' Any other register number reports failure with a 0..0 range.
            isOk = False
            valIS = 0
            valFS = 0
        End If
    End Sub

End Class
End Namespace

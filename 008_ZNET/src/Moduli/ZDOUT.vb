' Maps a digital output module onto Modulo's Registri. Option bits sit in EPRFLG, address and baud
' code share BAUDR, and SAFESTATE holds one bit per output.
Namespace Moduli
Public Class ZDOUT
    Inherits Modulo

    Enum NReg
        MTYPEVERS
        OUTPUT
        SAFESTATE
        SAFETIME
        EPRFLG
        BAUDR
        STATUS
        FIRMWARE_VERSION
    End Enum

    ''' <summary>
    ''' These are bit numbers inside EPRFLG; bits 1 and 5 have no name here.
    ''' </summary>
    Enum EPRFLG
        UsciteNegate
        RitardoRisposta = 2
        ParityAttiva
        ParityDispari
        ResetTimer = 6
        AttivazioneSicurezza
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
            ' Returns the position of STATUS (6), not its value.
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

    Public Property SafeState(ByVal i As Integer) As Boolean
        Get
            ' Output i maps to bit i of the SAFESTATE register.
            Return Registri(NReg.SAFESTATE)(i)
        End Get
        Set(ByVal Value As Boolean)
            Registri(NReg.SAFESTATE)(i) = Value
        End Set
    End Property
End Class
End Namespace

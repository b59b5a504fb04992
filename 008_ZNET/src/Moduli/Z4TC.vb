' Maps a four-channel module's sixteen registers onto typed properties. Configuration flags are
' single bits of EPRFLG and fault flags are single bits of STATUS. The BAUDR register carries the
' node address in its low byte and the baud-rate code in its high byte. Every property reads or
' writes the inherited Registri collection directly, so it reflects whatever was last loaded into
' or assigned to those registers.
Option Strict Off
Option Explicit On
Namespace Moduli
  Public Class Z4TC
    Inherits Modulo

    'Registri

    Public Enum NReg
      ''' <summary>
      ''' Declaration order fixes each member's value, and that value is used as the register index,
      ''' so inserting a member shifts every index after it.
      ''' </summary>
      MTYPEVERS  '0
      BAUDR      '1
      EPRFLG     '2
      INTYPE1    '3
      INTYPE2    '4
      INTYPE3    '5
      INTYPE4    '6
      INFILT1    '7
      INFILT2    '8
      INFILT3    '9
      INFILT4    '10
      STATUS     '11
      LINCH1     '12
      LINCH2     '13
      LINCH3     '14
      LINCH4     '15
    End Enum

    ''' <summary>Modulo in semplice conf.</summary>
    Public Property RaddoppioVelocita() As Boolean
      Get
        Return Registri(NReg.EPRFLG).Bit(1)
      End Get
      Set(ByVal Value As Boolean)
        Registri(NReg.EPRFLG).Bit(1) = Value
      End Set
    End Property

    ''' <summary>Modulo in semplice conf.</summary>
    Public Property RitardoRisposta() As Boolean
      Get
        Return Registri(NReg.EPRFLG).Bit(2)
      End Get
      Set(ByVal Value As Boolean)
        Registri(NReg.EPRFLG).Bit(2) = Value
      End Set
    End Property

    Public Property ParityAttiva() As Boolean
      Get
        Return Registri(NReg.EPRFLG).Bit(3)
      End Get
      Set(ByVal Value As Boolean)
        Registri(NReg.EPRFLG).Bit(3) = Value
      End Set
    End Property

    Public Property ParityDispari() As Boolean
      Get
        Return Registri(NReg.EPRFLG).Bit(4)
      End Get
      Set(ByVal Value As Boolean)
        Registri(NReg.EPRFLG).Bit(4) = Value
      End Set
    End Property

    Public ReadOnly Property StatusErrProgrammazione() As Boolean
      Get
        Return Registri(NReg.STATUS).Bit(3)
      End Get
    End Property

    Public ReadOnly Property StatusErrEEPROM() As Boolean
      Get
        Return Registri(NReg.STATUS).Bit(2)
      End Get
    End Property

    ''' <summary>Modulo in semplice conf.</summary>
    Default Public ReadOnly Property StatusErrInputOverflow(ByVal i As Integer) As Boolean
      Get
        ' Overflow for channel i is bit 7 + i, so channels 0 to 3 use STATUS bits 7 to 10.
        Return Registri(NReg.STATUS).Bit(7 + i)
      End Get
    End Property

    Public ReadOnly Property StatusErrBurnOut(ByVal i As Integer) As Boolean
      Get
        ' Burn-out flags sit directly above the overflow flags: channels 0 to 3 use bits 11 to 14.
        Return Registri(NReg.STATUS).Bit(11 + i)
      End Get
    End Property


    ''' <summary>Registro con i bit di stato BGAI</summary>
    Public Overrides ReadOnly Property StatusRegister() As Integer
      Get
        ' Returns the index of the STATUS register (11), not its contents.
        Return NReg.STATUS
      End Get
    End Property

    ''' <summary>Indirizzo/registro stato macchina ID-REV</summary>
    Public Overrides Property IndirizzoReg() As Integer
      Get
        ' The address and the baud rate share register BAUDR, each in its own byte.
        Return Registri(NReg.BAUDR).LoByte
      End Get
      Set(ByVal Value As Integer)
        Registri(NReg.BAUDR).LoByte = Value
      End Set
    End Property

    ''' <summary>Baud-rate</summary>
    Public Overrides Property BaudRate() As Integer
      Get
        Return Registri(NReg.BAUDR).HiByte
      End Get
      Set(ByVal Value As Integer)
        Registri(NReg.BAUDR).HiByte = Value
      End Set
    End Property

  End Class

End Namespace

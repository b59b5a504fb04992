Option Strict Off
Option Explicit On
Namespace Moduli
  Public Class Z4AI
    Inherits Modulo

    'Registri
    Public Enum NReg
      MTYPEVERS  '0 ID and firmware version
      BAUDR      '1 Baud rate
      EPRFLG     '2 Eprom flag
      INFILT1    '3 Input channel 1 filter coefficient
      INFILT2    '4 Input channel 2 filter coefficient
      INFILT3    '5 Input channel 3 filter coefficient
      INFILT4    '6 Input channel 4 filter coefficient
      FSCALE1    '7 Channel 1 full scale
      FSCALE2    '8 Channel 2 full scale
      FSCALE3    '9 Channel 3 full scale
      FSCALE4    '10 Channel 4 full scale
      ISCALE1    '11 Channel 1 initial scale
      ISCALE2    '12 Channel 2 initial scale
      ISCALE3    '13 Channel 3 initial scale
      ISCALE4    '14 Channel 4 initial scale
      STATUS     '15 Module status
      NCH1       '16 Measure channel 1 decimal
      NCH2       '17 Measure channel 2 decimal
      NCH3       '18 Measure channel 3 decimal
      NCH4       '19 Measure channel 4 decimal
      UCH1       '20 Measure channel 1 scaled
      UCH2       '21 Measure channel 2 scalated
      UCH3       '22 Measure channel 3 scalated
      UCH4       '23 Measure channel 4 scalated
    End Enum

    ''' <summary>Modulo in semplice conf.</summary>
    Public Property RaddoppioVelocita() As Boolean
      Get
        ' EPRFLG bits 1 to 4 hold the serial options: bit 1 double speed, bit 2 reply delay, bit 3
        ' parity on, bit 4 odd parity.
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
        ' Overflow and underflow flags alternate per channel: overflow at bit 6+2i, underflow at
        ' 7+2i. Channel 0 uses bits 6 and 7, channel 3 uses bits 12 and 13. Callers keep i within
        ' 0..3 because the index is not checked here.
        Return Registri(NReg.STATUS).Bit(6 + 2 * i)
      End Get
    End Property

    ''' <summary>Modulo in semplice conf.</summary>
    Public ReadOnly Property StatusErrInputUnderflow(ByVal i As Integer) As Boolean
      Get
        Return Registri(NReg.STATUS).Bit(7 + 2 * i)
      End Get
    End Property


    ''' <summary>Registro con i bit di stato BGAI</summary>
    Public Overrides ReadOnly Property StatusRegister() As Integer
      Get
        ' Returns the register index (15), not the register's contents.
        Return NReg.STATUS
      End Get
    End Property

    ''' <summary>Indirizzo/registro stato macchina ID-REV</summary>
    Public Overrides Property IndirizzoReg() As Integer
      Get
        ' The address is the low byte of BAUDR and the baud rate is the high byte of the same
        ' register.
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

    ''' <summary>
    ''' Read Scale values
    ''' </summary>
    ''' <param name="valIS">Inferior Value (ISCALE)</param>
    ''' <param name="valFS">Full Scale Value (FSCALE)</param>
    Public Overrides Sub GetScalatura(ByVal varNumber As Integer, ByRef isOk As Boolean, ByRef valIS As Double, ByRef valFS As Double)
      'scale for analog var
      If (varNumber >= 20) AndAlso (varNumber < 24) Then
        ' varNumber 20..23 are the enum values of UCH1..UCH4, so canale is 0..3. For example,
        ' varNumber 22 gives canale 2, which reads ISCALE3 (13) and FSCALE3 (9).
        Dim canale As Integer = varNumber - 20
        isOk = True
        valIS = Registri(NReg.ISCALE1 + canale).Valore
        valFS = Registri(NReg.FSCALE1 + canale).Valore
      Else
        ' Other variables have no scaling, so both outputs are zeroed and isOk tells the caller to
        ' ignore them.
        isOk = False
        valIS = 0
        valFS = 0
      End If
    End Sub

  End Class

End Namespace

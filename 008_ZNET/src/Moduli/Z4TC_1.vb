' Describes a four-channel module whose first sixteen registers follow the same order as Z4TC.
' After them come a firmware version, an error register, per-channel measurements split into high
' and low halves, and per-channel offsets split the same way. Configuration flags are bits of
' EPRFLG and faults are bits of STATUS, while BAUDRATE carries the address in its low byte and the
' baud-rate code in its high byte. The four offset properties rebuild a Single from an _H/_L
' register pair through Converter and split it back on write.
Option Strict Off
Option Explicit On
Imports Landador.Utils

Namespace Moduli
  Public Class Z4TC_1
    Inherits Modulo

    'Registri
    Shadows Enum NReg
      MACHINE_ID     '0 
      BAUDRATE       '1 
      EPRFLG         '2 
      INTYPE1        '3 
      INTYPE2        '4 
      INTYPE3        '5 
      INTYPE4        '6 
      INFILT1        '7 
      INFILT2        '8 
      INFILT3        '9 
      INFILT4        '10
      STATUS         '11
      CH1_INTMEAS    '12
      CH2_INTMEAS    '13
      CH3_INTMEAS    '14
      CH4_INTMEAS    '15
      FIRMWARE_VERSION  '16
      ERRORS            '17
      CH1_FPMEAS_H      '18
      CH1_FPMEAS_L      '19
      CH2_FPMEAS_H      '20
      CH2_FPMEAS_L      '21
      CH3_FPMEAS_H      '22
      CH3_FPMEAS_L      '23
      CH4_FPMEAS_H      '24
      CH4_FPMEAS_L      '25
      OFFCH1_H          '26
      OFFCH1_L          '27
      OFFCH2_H          '28
      OFFCH2_L          '29
      OFFCH3_H          '30
      OFFCH3_L          '31
      OFFCH4_H          '32
      OFFCH4_L          '33
    End Enum

    ''' <summary>Modulo in semplice conf.</summary>
    ''' Velocit campionamento
    Property SampleSpeed() As Integer
      Get
        Dim i As Integer
        ' The sample speed is a single bit, so the getter can only return 0 or 1.
        If Registri(NReg.EPRFLG).Bit(1) Then
          i = 1
        Else
          i = 0
        End If
        Return i
      End Get
      Set(ByVal value As Integer)
        ' Only 0 clears the bit. Any other value, such as 2 or -1, sets it and later reads back as
        ' 1.
        If value = 0 Then
          Registri(NReg.EPRFLG).Bit(1) = False
        Else
          Registri(NReg.EPRFLG).Bit(1) = True
        End If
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

    Public ReadOnly Property StatusErrorGeneric() As Boolean
      Get
        ' The generic error is STATUS bit 1. Unlike Z4TC, this class exposes no programming or
        ' EEPROM flags.
        Return Registri(NReg.STATUS).Bit(1)
      End Get
    End Property

    ''' <summary>Modulo in semplice conf.</summary>
    Default Public ReadOnly Property StatusErrInputOverflow(ByVal i As Integer) As Boolean
      Get
        ' Overflow for channel i is STATUS bit 7 + i, so channels 0 to 3 use bits 7 to 10.
        Return Registri(NReg.STATUS).Bit(7 + i)
      End Get
    End Property

    Public ReadOnly Property StatusErrBurnOut(ByVal i As Integer) As Boolean
      Get
        ' Burn-out flags follow at bit 11 + i, which is bits 11 to 14 for channels 0 to 3.
        Return Registri(NReg.STATUS).Bit(11 + i)
      End Get
    End Property

    ''' <summary>Registro con i bit di stato BGAI</summary>
    Public Overrides ReadOnly Property StatusRegister() As Integer
      Get
        ' Returns the index of STATUS (11), not the register's contents.
        Return NReg.STATUS
      End Get
    End Property

    ''' <summary>Indirizzo/registro stato macchina ID-REV</summary>
    Public Overrides Property IndirizzoReg() As Integer
      Get
        Return Registri(NReg.BAUDRATE).LoByte
      End Get
      Set(ByVal Value As Integer)
        Registri(NReg.BAUDRATE).LoByte = Value
      End Set
    End Property

    ''' <summary>Baud-rate</summary>
    Public Overrides Property BaudRate() As Integer
      Get
        Return Registri(NReg.BAUDRATE).HiByte
      End Get
      Set(ByVal Value As Integer)
        Registri(NReg.BAUDRATE).HiByte = Value
      End Set
    End Property

    ''' <summary>Canali</summary>
    Property OffsetChannel1() As Single
      Get
        ' The low-half register is passed first and the high half second; swapping them would
        ' rebuild a different Single from the same two registers.
        Return Converter.Shorts_To_Single(Registri(NReg.OFFCH1_L).Valore, Registri(NReg.OFFCH1_H).Valore)
      End Get
      Set(ByVal value As Single)
        ' The value is split with Converter.LoShort and HiShort, and each result goes to its own
        ' register of the pair, low register first.
        Registri(NReg.OFFCH1_L).Valore = Converter.LoShort(value)
        Registri(NReg.OFFCH1_H).Valore = Converter.HiShort(value)
      End Set
    End Property

    Property OffsetChannel2() As Single
      Get
        ' Same layout as OffsetChannel1, using the OFFCH2 pair at registers 28 and 29.
        Return Converter.Shorts_To_Single(Registri(NReg.OFFCH2_L).Valore, Registri(NReg.OFFCH2_H).Valore)
      End Get
      Set(ByVal value As Single)
        Registri(NReg.OFFCH2_L).Valore = Converter.LoShort(value)
        Registri(NReg.OFFCH2_H).Valore = Converter.HiShort(value)
      End Set
    End Property

    Property OffsetChannel3() As Single
      Get
        Return Converter.Shorts_To_Single(Registri(NReg.OFFCH3_L).Valore, Registri(NReg.OFFCH3_H).Valore)
      End Get
      Set(ByVal value As Single)
        Registri(NReg.OFFCH3_L).Valore = Converter.LoShort(value)
        Registri(NReg.OFFCH3_H).Valore = Converter.HiShort(value)
      End Set
    End Property

    Property OffsetChannel4() As Single
      Get
        Return Converter.Shorts_To_Single(Registri(NReg.OFFCH4_L).Valore, Registri(NReg.OFFCH4_H).Valore)
      End Get
      Set(ByVal value As Single)
        Registri(NReg.OFFCH4_L).Valore = Converter.LoShort(value)
        Registri(NReg.OFFCH4_H).Valore = Converter.HiShort(value)
      End Set
    End Property

  End Class

End Namespace

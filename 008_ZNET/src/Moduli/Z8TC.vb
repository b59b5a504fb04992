' Manages an eight-channel thermocouple module whose fifty registers hold status flags,
' per-channel readings, cold-junction readings, error words, per-pair configuration words, fault
' settings and communication settings. Channel properties take an index from 0 to 7, validated by
' checkChannelNumber. Pair properties take an index from 0 to 3, validated by checkNumeroCoppia.
' Both checks throw outside ranges derived from CHANNEL_NUMBER. Each CONF_CHx_CHy register serves
' two adjacent channels: its high byte holds the per-pair flags and the filter code, and its low
' byte holds each channel's thermocouple type in one nibble. Carica and Salva defer to the base
' class and then select the given INI section.
Option Strict Off
Option Explicit On
Imports Landador.Configurazione
Namespace Moduli
  ''' <summary>
  ''' Classe per la gestione del modulo 8 canali Termocoppia
  ''' </summary>
  Public Class Z8TC
    Inherits Modulo

    ''' <summary>
    ''' Both range checks take their limits from this field: 8 gives channels 0 to 7 and pairs 0 to
    ''' 3 (8 \ 2 - 1).
    ''' </summary>
    Public CHANNEL_NUMBER As Integer = 8

    ''' <summary>
    ''' Member values are register indices. Expressions such as NReg.CHAN1_DEC + i rely on the
    ''' channel members staying contiguous.
    ''' </summary>
    Public Enum NReg
      MACHINE_ID              '0
      STATUS_INP              '1 
      CHAN1_DEC               '2
      CHAN2_DEC               '3
      CHAN3_DEC               '4
      CHAN4_DEC               '5
      CHAN5_DEC               '6 
      CHAN6_DEC               '7
      CHAN7_DEC               '8
      CHAN8_DEC               '9
      CHAN1_FLOAT_H           '10
      CHAN1_FLOAT_L           '11
      CHAN2_FLOAT_H           '12
      CHAN2_FLOAT_L           '13
      CHAN3_FLOAT_H           '14
      CHAN3_FLOAT_L           '15
      CHAN4_FLOAT_H           '16
      CHAN4_FLOAT_L           '17
      CHAN5_FLOAT_H           '18
      CHAN5_FLOAT_L           '19
      CHAN6_FLOAT_H           '20
      CHAN6_FLOAT_L           '21
      CHAN7_FLOAT_H           '22
      CHAN7_FLOAT_L           '23
      CHAN8_FLOAT_H           '24
      CHAN8_FLOAT_L           '25
      STATUS_INP_2         '26
      GIUNTO_DEC_IN1_2       '27
      GIUNTO_DEC_IN3_4       '28
      GIUNTO_DEC_IN5_6       '29
      GIUNTO_DEC_IN7_8       '30
      ERR_CH12_CH34        '31
      ERR_CH56_CH78        '32
      RESET                '33
      ADDR                 '34
      BAUDR                '35
      CONF_CH1_CH2         '36
      CONF_CH3_CH4         '37
      CONF_CH5_CH6         '38
      CONF_CH7_CH8         '39
      AUX_SETTINGS         '40
      VAL_FAULT_1          '41
      VAL_FAULT_2          '42
      VAL_FAULT_3          '43
      VAL_FAULT_4          '44
      VAL_FAULT_5          '45
      VAL_FAULT_6          '46
      VAL_FAULT_7          '47
      VAL_FAULT_8          '48
      FIRMWARE_VERSION     '49
    End Enum

    ''' <summary>
    ''' Registro con i bit di stato BGAI
    ''' </summary>
    Public Overrides ReadOnly Property StatusRegister() As Integer
      Get
        ' Reports the index of the RESET register (33) as the status register.
        Return NReg.RESET
      End Get
    End Property

    ''' <summary>
    ''' Indirizzo 
    ''' </summary>
    Public Overrides Property IndirizzoReg() As Integer
      Get
        ' The address is kept in the high byte of ADDR, while the low byte carries parity and
        ' other settings.
        Return Registri(NReg.ADDR).HiByte
      End Get
      Set(ByVal Value As Integer)
        Registri(NReg.ADDR).HiByte = Value
      End Set
    End Property

    ''' <summary>
    ''' Parity setting
    ''' </summary>
    Public Property Parity() As Integer
      Get
        ' Parity is the low two bits of ADDR's low byte. A low byte of 29 (binary 11101) gives 29
        ' Mod 4 = 1.
        Return Registri(NReg.ADDR).LoByte Mod 4
      End Get
      Set(ByVal value As Integer)
        ' The upper six bits are kept by dividing them out and multiplying them back. With a low
        ' byte of 29 and a value of 2, AuxSettingH is 7 and the byte becomes 2 + 28 = 30. The
        ' value must be 0 to 3 for the upper bits to stay intact.
        Dim AuxSettingH As Integer = Registri(NReg.ADDR).LoByte \ 4
        Registri(NReg.ADDR).LoByte = (value + (AuxSettingH * 4))
      End Set
    End Property

    ''' <summary>
    ''' BaudRate
    ''' </summary>
    Public Overrides Property BaudRate() As Integer
      Get
        Return Registri(NReg.BAUDR).HiByte
      End Get
      Set(ByVal value As Integer)
        Registri(NReg.BAUDR).HiByte = value
      End Set
    End Property

    ''' <summary>
    ''' RittardoRisposta
    ''' </summary>
    Public Property RitardoComunicazione() As Integer
      Get
        ' Shares BAUDR with BaudRate: the response delay is the low byte and the baud-rate code is
        ' the high byte.
        Return Registri(NReg.BAUDR).LoByte
      End Get
      Set(ByVal value As Integer)
        Registri(NReg.BAUDR).LoByte = value
      End Set
    End Property

    ''' <summary>
    ''' Check channel number
    ''' </summary>
    Private Sub checkChannelNumber(ByVal i As Integer)
      ' With CHANNEL_NUMBER at 8, this accepts 0 to 7 and throws for -1 or 8.
      If i < 0 OrElse i > CHANNEL_NUMBER - 1 Then
        Throw New Exception("Canale sbagliato!")
      End If
    End Sub

    ''' <summary>
    ''' Check couple channel number
    ''' </summary>
    Private Sub checkNumeroCoppia(ByVal i As Integer)
      ' There are CHANNEL_NUMBER \ 2 pairs, so indices 0 to 3 pass and 4 throws.
      If i < 0 OrElse i > CHANNEL_NUMBER \ 2 - 1 Then
        Throw New Exception("Coppia sbagliata!")
      End If
    End Sub

    ''' <summary>
    ''' Bit guasto TC per canale (0.. CHANNEL_NUMBER - 1)
    ''' </summary>
    Default Public ReadOnly Property GuastoTC(ByVal i As Integer) As Boolean
      Get
        checkChannelNumber(i)
        ' Channel faults run downward from bit 11: channel 0 reads bit 11 and channel 7 reads bit
        ' 4. This leaves bits 15 to 12 for pair faults and bits 3 to 0 for pair errors.
        Return Registri(NReg.STATUS_INP).Bit(11 - i)
      End Get
    End Property

    'Errore generico per coppia (0...CHANNEL_NUMBER \ 2  - 1)
    Public ReadOnly Property ErroreComunicazione(ByVal i As Integer) As Boolean
      Get
        checkNumeroCoppia(i)
        ' Combines the pair's STATUS_INP bit (pair 0 at bit 3, pair 3 at bit 0) with the receive
        ' error from the ERR registers. OrElse skips erroreRic when the status bit is already set.
        Return Registri(NReg.STATUS_INP).Bit(3 - i) OrElse erroreRic(i)
      End Get
    End Property

    'Guasto canale per coppia (0...CHANNEL_NUMBER \ 2  - 1)
    Public ReadOnly Property GuastoCanali(ByVal i As Integer) As Boolean
      Get
        checkNumeroCoppia(i)
        ' Pair 0 reads bit 15 and pair 3 reads bit 12.
        Return Registri(NReg.STATUS_INP).Bit(15 - i)
      End Get
    End Property

    Private ReadOnly Property erroreRic(ByVal i As Integer) As Boolean
      Get
        ' Each ERR register covers two pairs: the first pair at bit 14 of its high byte, the
        ' second at bit 6 of its low byte. The index has already been checked by
        ' ErroreComunicazione.
        Select Case i
          Case 0
            Return Registri(NReg.ERR_CH12_CH34).Bit(14)
          Case 1
            Return Registri(NReg.ERR_CH12_CH34).Bit(6)
          Case 2
            Return Registri(NReg.ERR_CH56_CH78).Bit(14)
          Case 3
            Return Registri(NReg.ERR_CH56_CH78).Bit(6)
        End Select
      End Get
    End Property

    'Errore alimentazione per coppia (0...CHANNEL_NUMBER \ 2 - 1)
    Public ReadOnly Property ErroreAlimentazione(ByVal i As Integer) As Boolean
      Get
        checkNumeroCoppia(i)
        ' Power errors use the same split as erroreRic, one bit higher: bit 15 for the first pair
        ' of each ERR register and bit 7 for the second.
        Select Case i
          Case 0
            Return Registri(NReg.ERR_CH12_CH34).Bit(15)
          Case 1
            Return Registri(NReg.ERR_CH12_CH34).Bit(7)
          Case 2
            Return Registri(NReg.ERR_CH56_CH78).Bit(15)
          Case 3
            Return Registri(NReg.ERR_CH56_CH78).Bit(7)
        End Select
      End Get
    End Property

    'Errore EEPROM per coppia (0...CHANNEL_NUMBER \ 2 - 1)
    Public ReadOnly Property ErroreEEPROM(ByVal i As Integer) As Boolean
      Get
        checkNumeroCoppia(i)
        ' An EEPROM error is reported if any of three bits is set: 13, 12 or 8 for the first pair
        ' of a register, or 5, 4 or 0 for the second.
        Select Case i
          Case 0
            Return Registri(NReg.ERR_CH12_CH34).Bit(13) OrElse Registri(NReg.ERR_CH12_CH34).Bit(12) OrElse Registri(NReg.ERR_CH12_CH34).Bit(8)
          Case 1
            Return Registri(NReg.ERR_CH12_CH34).Bit(5) OrElse Registri(NReg.ERR_CH12_CH34).Bit(4) OrElse Registri(NReg.ERR_CH12_CH34).Bit(0)
          Case 2
            Return Registri(NReg.ERR_CH56_CH78).Bit(13) OrElse Registri(NReg.ERR_CH56_CH78).Bit(12) OrElse Registri(NReg.ERR_CH56_CH78).Bit(8)
          Case 3
            Return Registri(NReg.ERR_CH56_CH78).Bit(5) OrElse Registri(NReg.ERR_CH56_CH78).Bit(4) OrElse Registri(NReg.ERR_CH56_CH78).Bit(0)
        End Select
      End Get
    End Property

    ''' <summary>
    ''' MisuraGiunto per coppia (0...CHANNEL_NUMBER \ 2 - 1)
    ''' </summary>
    Public ReadOnly Property MisuraGiunto(ByVal i As Integer) As String
      Get
        checkNumeroCoppia(i)
        ' The register holds tenths, so a raw 253 becomes "25.3" and -5 becomes "-0.5". The
        ' decimal separator follows the current culture.
        Return (Registri(NReg.GIUNTO_DEC_IN1_2 + i).Valore / 10).ToString("0.0")
      End Get
    End Property

    ''' <summary>
    ''' MisuraCanale
    ''' </summary>
    Public ReadOnly Property MisuraCanale(ByVal i As Integer) As Short
      Get
        checkChannelNumber(i)
        ' Channel i reads register CHAN1_DEC + i; for example, channel 3 reads register 5.
        Return Registri(NReg.CHAN1_DEC + i).Valore
      End Get
    End Property

    ''' <summary>
    ''' Enable canale (0...CHANNEL_NUMBER - 1)
    ''' </summary>
    Public Property ChannelEnabled(ByVal i As Integer) As Boolean
      Get
        checkChannelNumber(i)
        ' Each pair register holds the enable bits of its two channels: the even channel at bit 15
        ' and the odd one at bit 14.
        Select Case i
          Case 0
            Return Registri(NReg.CONF_CH1_CH2).Bit(15)
          Case 1
            Return Registri(NReg.CONF_CH1_CH2).Bit(14)
          Case 2
            Return Registri(NReg.CONF_CH3_CH4).Bit(15)
          Case 3
            Return Registri(NReg.CONF_CH3_CH4).Bit(14)
          Case 4
            Return Registri(NReg.CONF_CH5_CH6).Bit(15)
          Case 5
            Return Registri(NReg.CONF_CH5_CH6).Bit(14)
          Case 6
            Return Registri(NReg.CONF_CH7_CH8).Bit(15)
          Case 7
            Return Registri(NReg.CONF_CH7_CH8).Bit(14)
        End Select
      End Get
      Set(ByVal value As Boolean)
        checkChannelNumber(i)
        Select Case i
          Case 0
            Registri(NReg.CONF_CH1_CH2).Bit(15) = value
          Case 1
            Registri(NReg.CONF_CH1_CH2).Bit(14) = value
          Case 2
            Registri(NReg.CONF_CH3_CH4).Bit(15) = value
          Case 3
            Registri(NReg.CONF_CH3_CH4).Bit(14) = value
          Case 4
            Registri(NReg.CONF_CH5_CH6).Bit(15) = value
          Case 5
            Registri(NReg.CONF_CH5_CH6).Bit(14) = value
          Case 6
            Registri(NReg.CONF_CH7_CH8).Bit(15) = value
          Case 7
            Registri(NReg.CONF_CH7_CH8).Bit(14) = value
        End Select
      End Set
    End Property

    ''' <summary>
    ''' TipoMisura mV TRUE - C FALSE per coppia (0...CHANNEL_NUMBER \ 2 - 1)
    ''' </summary>
    Public Property TipoMisura_mV(ByVal i As Integer) As Boolean
      Get
        checkNumeroCoppia(i)
        ' Pair i uses register CONF_CH1_CH2 + i. Bit 13 set selects mV; bit 13 clear selects
        ' degrees C.
        Return Registri(NReg.CONF_CH1_CH2 + i).Bit(13)
      End Get
      Set(ByVal value As Boolean)
        checkNumeroCoppia(i)
        Registri(NReg.CONF_CH1_CH2 + i).Bit(13) = value
      End Set
    End Property

    ''' <summary>
    ''' CompensazioneGiuntoFreddo ON - OFF per coppia (0...CHANNEL_NUMBER \ 2 - 1)
    ''' </summary>
    Public Property CompensazioneGiuntoFreddoON(ByVal i As Integer) As Boolean
      Get
        checkNumeroCoppia(i)
        Return Registri(NReg.CONF_CH1_CH2 + i).Bit(12)
      End Get
      Set(ByVal value As Boolean)
        checkNumeroCoppia(i)
        Registri(NReg.CONF_CH1_CH2 + i).Bit(12) = value
      End Set
    End Property

    ''' <summary>
    ''' Reiezione60Hz ON - OFF per coppia (0...CHANNEL_NUMBER \ 2 - 1)
    ''' </summary>
    Public Property Reiezione60Hz(ByVal i As Integer) As Boolean
      Get
        checkNumeroCoppia(i)
        Return Registri(NReg.CONF_CH1_CH2 + i).Bit(11)
      End Get
      Set(ByVal value As Boolean)
        checkNumeroCoppia(i)
        Registri(NReg.CONF_CH1_CH2 + i).Bit(11) = value
      End Set
    End Property

    ''' <summary>
    ''' Filtro per coppia (0...CHANNEL_NUMBER \ 2 - 1)
    ''' 0 - no filtro
    ''' 1 - 10Hz filtro (10 mHz  resol per 3 TC )
    ''' 2 - 4Hz filtro (20 mHz  resol per 3 TC )
    ''' 3 - 3.33333Hz filtro (30 mHz  resol per 3 TC )
    ''' 4 - 2.5Hz filtro (50 mHz  resol per 3 TC )
    ''' </summary>
    Public Property Filtro(ByVal i As Integer) As Integer
      Get
        checkNumeroCoppia(i)
        ' The filter code is the low three bits of the high byte (register bits 8 to 10), so only
        ' codes 0 to 7 can be held.
        Return Registri(NReg.CONF_CH1_CH2 + i).HiByte And &H7
      End Get
      Set(ByVal value As Integer)
        checkNumeroCoppia(i)
        With Registri(NReg.CONF_CH1_CH2 + i)
          ' Masking with &HF8 keeps high-byte bits 3 to 7, which are register bits 11 to 15 and
          ' hold the 60 Hz, cold-junction, mV and enable flags. The value is cut to three bits
          ' before it is added.
          .HiByte = (.HiByte And &HF8) + (value And &H7)
        End With
      End Set
    End Property

    ''' <summary>
    ''' TipoTC  per coppia (0...CHANNEL_NUMBER - 1)
    ''' TipoTC  0...3 tipo C
    ''' 4...7 tipo J S R N L 
    ''' </summary>
    Public Property TipoTC(ByVal i As Integer) As Integer
      Get
        checkChannelNumber(i)
        ' Channel i uses pair register i \ 2; for example, channel 5 uses CONF_CH5_CH6 (36 + 2 =
        ' 38).
        With Registri(NReg.CONF_CH1_CH2 + i \ 2)
          If i Mod 2 = 0 Then
            ' Even channels take bits 4 to 6 of the low byte and odd channels take bits 0 to 2. A
            ' low byte of &H53 gives 5 for the even channel and 3 for the odd one.
            Return (.LoByte >> 4) And &H7
          Else
            Return .LoByte And &H7
          End If
        End With
      End Get
      Set(ByVal value As Integer)
        checkChannelNumber(i)
        With Registri(NReg.CONF_CH1_CH2 + i \ 2)
          If i Mod 2 = 0 Then
            ' Rewriting one nibble keeps the other channel's nibble. Writing 2 to the even channel
            ' of &H53 gives &H03 + &H20 = &H23.
            .LoByte = (.LoByte And &HF) + ((value And &H7) << 4)
          Else
            ' For the odd channel, writing 6 into &H53 keeps &H50 and gives &H56.
            .LoByte = (.LoByte And &HF0) + (value And &H7)
          End If
        End With
      End Set
    End Property

    ''' <summary>
    ''' LowWord_HighWord  per tutti i canal
    ''' 0 - Low word
    ''' 1 - High word
    ''' </summary>
    Public Property LowWord_HighWord() As Boolean
      Get
        ' One flag is shared by all channels at AUX_SETTINGS bit 15: clear selects the low word
        ' and set selects the high word.
        Return (Registri(NReg.AUX_SETTINGS).Bit(15))
      End Get
      Set(ByVal value As Boolean)
        Registri(NReg.AUX_SETTINGS).Bit(15) = value
      End Set
    End Property

    ''' <summary>
    ''' AzioneFault  per canali (0...CHANNEL_NUMBER- 1)
    ''' </summary>
    Public Property AzioneFault(ByVal i As Integer) As Boolean
      Get
        checkChannelNumber(i)
        ' Fault actions run downward: channel 0 is bit 7 and channel 7 is bit 0.
        Return (Registri(NReg.AUX_SETTINGS).Bit(7 - i))
      End Get
      Set(ByVal value As Boolean)
        checkChannelNumber(i)
        Registri(NReg.AUX_SETTINGS).Bit(7 - i) = value
      End Set
    End Property

    ''' <summary>
    ''' ValoreFault  per canali (0...CHANNEL_NUMBER- 1)
    ''' </summary>
    Public Property ValoreFault(ByVal i As Integer) As Short
      Get
        checkChannelNumber(i)
        ' Channel i's fault value is register VAL_FAULT_1 + i, which covers registers 41 to 48.
        Return (Registri(NReg.VAL_FAULT_1 + i).Valore)
      End Get
      Set(ByVal value As Short)
        Registri(NReg.VAL_FAULT_1 + i).Valore = value
      End Set
    End Property

    Private Sub readFromIni(ByVal ini As INI)
      If Not ini Is Nothing Then
        With ini
          Dim oldSezione As String = .Sezione

          .Sezione = oldSezione
        End With
      End If
    End Sub

    Private Sub writeToIni(ByVal ini As INI)
      If Not ini Is Nothing Then
        With ini
          Dim oldSezione As String = .Sezione

          .Sezione = oldSezione
        End With
      End If
    End Sub


    Public Overrides Sub Carica(ByVal ini As INI, ByVal sezione As String)
      ' The base class loads its part first, and then the INI is left on the given section.
      MyBase.Carica(ini, sezione)
      With ini
        .Sezione = sezione
      End With
    End Sub

    Public Overrides Sub Salva(ByVal ini As INI, ByVal sezione As String)
      ' Mirrors Carica: the base class saves first, and then the INI is left on the given section.
      MyBase.Salva(ini, sezione)
      With ini
        .Sezione = sezione
      End With
    End Sub

  End Class

End Namespace

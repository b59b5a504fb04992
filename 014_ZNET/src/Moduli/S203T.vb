' Exposes a three-phase meter module's register image as typed properties, each reading or writing
' an entry of the inherited Registri by its NReg index. Settings and measurements stored as floats
' are rebuilt from a pair of 16-bit registers, with the LSW passed first. Status flags are single
' bits of STATUS. Some registers pack two byte-sized fields, such as address with parity. Carica
' and Salva run the base load or save first, then select the module's own section. The
' ResetEnergia flag is held in memory apart from the registers.
Namespace Moduli
Public Class S203T
    Inherits Modulo

    ''' <summary>
    ''' Kept only in memory, not in any register. It starts False and, being private, changes only
    ''' through the ResetEnergia Sub.
    ''' </summary>
    Private mResetEnergia As Boolean = False

    ''' <summary>
    ''' Register indices into Registri. Each float quantity takes two consecutive indices, MSW first
    ''' and LSW at the next number, so shifting one entry would misalign both halves of that pair.
    ''' </summary>
    Public Enum NReg
        MACHINE_ID = 0
        CHECK_TA = 1
        PHASE_RETR = 2
        TA_RATIO_FL_MSW = 3
        TA_RATIO_FL_LSW = 4
        MINOUT_FL_MSW = 5
        MINOUT_FL_LSW = 6
        MAXOUT_FL_MSW = 7
        MAXOUT_FL_LSW = 8
        CHECK_FREQ = 9
        ADDR_PARITY = 10
        BAUDR_ANSDEL = 11
        RESET_ZERO_ENER = 12
        STATUS = 13
        VRMS_A_FL_MSW = 14
        VRMS_A_FL_LSW = 15
        VRMS_B_FL_MSW = 16
        VRMS_B_FL_LSW = 17
        VRMS_C_FL_MSW = 18
        VRMS_C_FL_LSW = 19
        VRMS_3PH_FL_MSW = 20
        VRMS_3PH_FL_LSW = 21
        IRMS_A_FL_MSW = 22
        IRMS_A_FL_LSW = 23
        IRMS_B_FL_MSW = 24
        IRMS_B_FL_LSW = 25
        IRMS_C_FL_MSW = 26
        IRMS_C_FL_LSW = 27
        IRMS_3PH_FL_MSW = 28
        IRMS_3PH_FL_LSW = 29
        WATT_A_FL_MSW = 30
        WATT_A_FL_LSW = 31
        WATT_B_FL_MSW = 32
        WATT_B_FL_LSW = 33
        WATT_C_FL_MSW = 34
        WATT_C_FL_LSW = 35
        WATT_3PH_FL_MSW = 36
        WATT_3PH_FL_LSW = 37
        VAR_A_FL_MSW = 38
        VAR_A_FL_LSW = 39
        VAR_B_FL_MSW = 40
        VAR_B_FL_LSW = 41
        VAR_C_FL_MSW = 42
        VAR_C_FL_LSW = 43
        VAR_3PH_FL_MSW = 44
        VAR_3PH_FL_LSW = 45
        VA_A_FL_MSW = 46
        VA_A_FL_LSW = 47
        VA_B_FL_MSW = 48
        VA_B_FL_LSW = 49
        VA_C_FL_MSW = 50
        VA_C_FL_LSW = 51
        VA_3PH_FL_MSW = 52
        VA_3PH_FL_LSW = 53
        cosF_A_FL_MSW = 54
        cosF_A_FL_LSW = 55
        cosF_B_FL_MSW = 56
        cosF_B_FL_LSW = 57
        cosF_C_FL_MSW = 58
        cosF_C_FL_LSW = 59
        cosF_3PH_FL_MSW = 60
        cosF_3PH_FL_LSW = 61
        FREQ_FL_MSW = 62
        FREQ_FL_LSW = 63
        ENER_A_FL_MSW = 64
        ENER_A_FL_LSW = 65
        ENER_B_FL_MSW = 66
        ENER_B_FL_LSW = 67
        ENER_C_FL_MSW = 68
        ENER_C_FL_LSW = 69
        ENER_3PH_FL_MSW = 70
        ENER_3PH_FL_LSW = 71
        ''' <summary>
        ''' From here to the end, each quantity is a single register read whole through Valore
        ''' rather than as a word pair.
        ''' </summary>
        VRMS_A_INT = 72
        VRMS_B_INT = 73
        VRMS_C_INT = 74
        VRMS_3PH_INT = 75
        IRMS_A_INT = 76
        IRMS_B_INT = 77
        IRMS_C_INT = 78
        IRMS_3PH_INT = 79
        WATT_A_INT = 80
        WATT_B_INT = 81
        WATT_C_INT = 82
        WATT_3PH_INT = 83
        VAR_A_INT = 84
        VAR_B_INT = 85
        VAR_C_INT = 86
        VAR_3PH_INT = 87
        VA_A_INT = 88
        VA_B_INT = 89
        VA_C_INT = 90
        VA_3PH_INT = 91
        cosF_A_INT = 92
        cosF_B_INT = 93
        cosF_C_INT = 94
        cosF_3PH_INT = 95
        RETRANS_INT = 96
    End Enum

    ''' <summary>
    ''' Address and parity share ADDR_PARITY: the address is its high byte and parity its low byte.
    ''' </summary>
    Public Overrides Property IndirizzoReg() As Integer
        Get
            Return Registri(NReg.ADDR_PARITY).HiByte
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.ADDR_PARITY).HiByte = Value
        End Set
    End Property
    ''' <summary>
    ''' The getter keeps only the low two bits (Mod 4), so a low byte of 6 reads as 2. The setter
    ''' writes the whole low byte as given.
    ''' </summary>
    Public Property Parità() As Integer
        Get
            Return Registri(NReg.ADDR_PARITY).LoByte Mod 4
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.ADDR_PARITY).LoByte = Value
        End Set
    End Property
    ''' <summary>
    ''' Baud rate and reply delay share BAUDR_ANSDEL, with baud rate in the high byte and delay in
    ''' the low byte.
    ''' </summary>
    Public Overrides Property BaudRate() As Integer
        Get
            Return Registri(NReg.BAUDR_ANSDEL).HiByte
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.BAUDR_ANSDEL).HiByte = Value
        End Set
    End Property
    Public Property RitardoComunicazione() As Integer
        Get
            Return Registri(NReg.BAUDR_ANSDEL).LoByte
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.BAUDR_ANSDEL).LoByte = CULng(Value)
        End Set
    End Property
    ''' <summary>
    ''' The flag is held in bit 0 of CHECK_TA; IsFreqCompensata uses bit 0 of CHECK_FREQ the same
    ''' way.
    ''' </summary>
    Public Property IsTACompensato() As Boolean
        Get
            Return Registri(NReg.CHECK_TA).Bit(0)
        End Get
        Set(ByVal Value As Boolean)
            Registri(NReg.CHECK_TA).Bit(0) = Value
        End Set
    End Property
    Public Property FaseRitrasmessa() As Integer
        Get
            Return Registri(NReg.PHASE_RETR).Valore
        End Get
        Set(ByVal Value As Integer)
            Registri(NReg.PHASE_RETR).Valore = CLng(Value)
        End Set
    End Property
    ''' <summary>
    ''' Each float setting spans an MSW/LSW pair. The getter passes the LSW value first and the MSW
    ''' second. The setter writes LoShort to the LSW register and HiShort to the MSW one, so reading
    ''' and writing use the same word order. The min and max retransmitted values below follow the
    ''' same layout.
    ''' </summary>
    Public Property RapportoSpireTA() As Single
        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.TA_RATIO_FL_LSW).Valore, Registri(NReg.TA_RATIO_FL_MSW).Valore)
        End Get
        Set(ByVal Value As Single)
            Registri(NReg.TA_RATIO_FL_LSW).Valore = Landador.Utils.Converter.LoShort(Value)
            Registri(NReg.TA_RATIO_FL_MSW).Valore = Landador.Utils.Converter.HiShort(Value)
        End Set
    End Property
    Public Property ValoreMinimoRitrasmesso() As Single
        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.MINOUT_FL_LSW).Valore, Registri(NReg.MINOUT_FL_MSW).Valore)
        End Get
        Set(ByVal Value As Single)
            Registri(NReg.MINOUT_FL_LSW).Valore = Landador.Utils.Converter.LoShort(Value)
            Registri(NReg.MINOUT_FL_MSW).Valore = Landador.Utils.Converter.HiShort(Value)
        End Set
    End Property
    Public Property ValoreMassimoRitrasmesso() As Single
        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.MAXOUT_FL_LSW).Valore, Registri(NReg.MAXOUT_FL_MSW).Valore)
        End Get
        Set(ByVal Value As Single)
            Registri(NReg.MAXOUT_FL_LSW).Valore = Landador.Utils.Converter.LoShort(Value)
            Registri(NReg.MAXOUT_FL_MSW).Valore = Landador.Utils.Converter.HiShort(Value)
        End Set
    End Property
    Public Property IsFreqCompensata() As Boolean
        Get
            Return Registri(NReg.CHECK_FREQ).Bit(0)
        End Get
        Set(ByVal Value As Boolean)
            Registri(NReg.CHECK_FREQ).Bit(0) = Value
        End Set
    End Property
    ''' <summary>
    ''' Status flags are read-only views of STATUS bits: bit 15 here and bits 3 to 6 below.
    ''' </summary>
    Public ReadOnly Property IsSaveError() As Boolean
        Get
            Return Registri(NReg.STATUS).Bit(15)
        End Get
    End Property
    ''' <summary>
    ''' Inverted sense: this is True when bit 6 of STATUS is clear.
    ''' </summary>
    Public ReadOnly Property IsBCInverted() As Boolean
        Get
            Return Not Registri(NReg.STATUS).Bit(6)
        End Get
    End Property
    Public ReadOnly Property IsVCok() As Boolean
        Get
            Return Registri(NReg.STATUS).Bit(5)
        End Get
    End Property
    Public ReadOnly Property IsVBok() As Boolean
        Get
            Return Registri(NReg.STATUS).Bit(4)
        End Get
    End Property
    Public ReadOnly Property IsVAok() As Boolean
        Get
            Return Registri(NReg.STATUS).Bit(3)
        End Get
    End Property
    ''' <summary>
    ''' The measurements from here through EnergiaAttivaTrifase are rebuilt from their MSW/LSW pairs
    ''' exactly as in RapportoSpireTA. They have no setters in this class.
    ''' </summary>
    Public ReadOnly Property TensioneFaseA() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.VRMS_A_FL_LSW).Valore, Registri(NReg.VRMS_A_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property TensioneFaseB() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.VRMS_B_FL_LSW).Valore, Registri(NReg.VRMS_B_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property TensioneFaseC() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.VRMS_C_FL_LSW).Valore, Registri(NReg.VRMS_C_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property TensioneMedia() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.VRMS_3PH_FL_LSW).Valore, Registri(NReg.VRMS_3PH_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property CorrenteFaseA() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.IRMS_A_FL_LSW).Valore, Registri(NReg.IRMS_A_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property CorrenteFaseB() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.IRMS_B_FL_LSW).Valore, Registri(NReg.IRMS_B_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property CorrenteFaseC() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.IRMS_C_FL_LSW).Valore, Registri(NReg.IRMS_C_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property CorrenteMedia() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.IRMS_3PH_FL_LSW).Valore, Registri(NReg.IRMS_3PH_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property PotenzaAttivaFaseA() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.WATT_A_FL_LSW).Valore, Registri(NReg.WATT_A_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property PotenzaAttivaFaseB() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.WATT_B_FL_LSW).Valore, Registri(NReg.WATT_B_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property PotenzaAttivaFaseC() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.WATT_C_FL_LSW).Valore, Registri(NReg.WATT_C_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property PotenzaAttivaTrifase() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.WATT_3PH_FL_LSW).Valore, Registri(NReg.WATT_3PH_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property PotenzaReattivaFaseA() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.VAR_A_FL_LSW).Valore, Registri(NReg.VAR_A_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property PotenzaReattivaFaseB() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.VAR_B_FL_LSW).Valore, Registri(NReg.VAR_B_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property PotenzaReattivaFaseC() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.VAR_C_FL_LSW).Valore, Registri(NReg.VAR_C_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property PotenzaReattivaTrifase() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.VAR_3PH_FL_LSW).Valore, Registri(NReg.VAR_3PH_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property PotenzaApparenteFaseA() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.VA_A_FL_LSW).Valore, Registri(NReg.VA_A_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property PotenzaApparenteFaseB() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.VA_B_FL_LSW).Valore, Registri(NReg.VA_B_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property PotenzaApparenteFaseC() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.VA_C_FL_LSW).Valore, Registri(NReg.VA_C_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property PotenzaApparenteTrifase() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.VA_3PH_FL_LSW).Valore, Registri(NReg.VA_3PH_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property CosFiFaseA() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.cosF_A_FL_LSW).Valore, Registri(NReg.cosF_A_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property CosFiFaseB() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.cosF_B_FL_LSW).Valore, Registri(NReg.cosF_B_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property CosFiFaseC() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.cosF_C_FL_LSW).Valore, Registri(NReg.cosF_C_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property CosFiTrifase() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.cosF_3PH_FL_LSW).Valore, Registri(NReg.cosF_3PH_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property Frequenza() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.FREQ_FL_LSW).Valore, Registri(NReg.FREQ_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property EnergiaAttivaFaseA() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.ENER_A_FL_LSW).Valore, Registri(NReg.ENER_A_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property EnergiaAttivaFaseB() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.ENER_B_FL_LSW).Valore, Registri(NReg.ENER_B_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property EnergiaAttivaFaseC() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.ENER_C_FL_LSW).Valore, Registri(NReg.ENER_C_FL_MSW).Valore)
        End Get

    End Property
    Public ReadOnly Property EnergiaAttivaTrifase() As Single

        Get
            Return Landador.Utils.Converter.Shorts_To_Single(Registri(NReg.ENER_3PH_FL_LSW).Valore, Registri(NReg.ENER_3PH_FL_MSW).Valore)
        End Get

    End Property
    ''' <summary>
    ''' The scaled readings return the single register's Valore as it is, with no conversion or
    ''' scaling in this class.
    ''' </summary>
    Public ReadOnly Property TensioneScalataFaseA() As Integer

        Get
            Return Registri(NReg.VRMS_A_INT).Valore
        End Get

    End Property
    Public ReadOnly Property TensioneScalataFaseB() As Single

        Get
            Return Registri(NReg.VRMS_B_INT).Valore
        End Get

    End Property
    Public ReadOnly Property TensioneScalataFaseC() As Single

        Get
            Return Registri(NReg.VRMS_C_INT).Valore
        End Get

    End Property
    Public ReadOnly Property TensioneScalataMedia() As Single

        Get
            Return Registri(NReg.VRMS_3PH_INT).Valore
        End Get

    End Property
    Public ReadOnly Property CorrenteScalataFaseA() As Single

        Get
            Return Registri(NReg.IRMS_A_INT).Valore
        End Get

    End Property
    Public ReadOnly Property CorrenteScalataFaseB() As Single

        Get
            Return Registri(NReg.IRMS_B_INT).Valore
        End Get

    End Property
    Public ReadOnly Property CorrenteScalataFaseC() As Single

        Get
            Return Registri(NReg.IRMS_C_INT).Valore
        End Get

    End Property
    Public ReadOnly Property CorrenteScalataMedia() As Single

        Get
            Return Registri(NReg.IRMS_3PH_INT).Valore
        End Get

    End Property

    ''' <summary>
    ''' Returns the RETRANS_INT value unchecked. Codes missing from the list above, such as 14 or
    ''' 21, pass through unchanged.
    ''' </summary>
    Public ReadOnly Property GrandezzaRitrasmessa() As Integer
        '1=V
        '2=IA
        '3=WA
        '4=var_A
        '5=VAa
        '6=cosf_A
        '7=F
        '8=EA
        '9=IB
        '10=WB
        '11=varB
        '12=VAb
        '13=cosf_B
        '15=EB
        '16=IC
        '17=WC
        '18=varC
        '19=VAc
        '20=cosf_C
        '22=EC
        '24=WABC
        '25=VARABC
        '26=VAABC
        '27=cosfABC
        '29=EABC
        Get
            Return Registri(NReg.RETRANS_INT).Valore
        End Get

    End Property
    ''' <summary>
    ''' Fixed index 12; in NReg that number is RESET_ZERO_ENER.
    ''' </summary>
    Public Overrides ReadOnly Property StatusRegister() As Integer
        Get
            Return 12
        End Get
    End Property
    ''' <summary>
    ''' The Function and the Sub share a name. Callers pick the read (no argument) or the write (one
    ''' Boolean) by argument count.
    ''' </summary>
    Public Function ResetEnergia() As Boolean
        Return mResetEnergia
    End Function
    Public Sub ResetEnergia(ByVal value As Boolean)
        mResetEnergia = value
    End Sub
    ''' <summary>
    ''' Builds a new list on every call and adds nothing to it.
    ''' </summary>
    Public Overrides Function ParametriStampa() As ArrayList
        Dim array As New ArrayList
        Return array
    End Function
    Private Sub readFromIni(ByVal ini As Landador.Configurazione.INI)
        If Not IsNothing(ini) Then
            With ini
                Dim Sezione_OLD As String = .Sezione

                .Sezione = Sezione_OLD
            End With
        End If
    End Sub
    Private Sub writeToIni(ByVal ini As Landador.Configurazione.INI)
        If Not IsNothing(ini) Then
            With ini
                Dim Sezione_OLD As String = .Sezione
                .Sezione = Sezione_OLD
            End With
        End If
    End Sub
    ''' <summary>
    ''' The base load runs first. Then the section is set to sezione, so readFromIni starts in this
    ''' module's section whatever the base call left selected.
    ''' </summary>
    Public Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String, ByVal oldZNET As Boolean)
        MyBase.Carica(ini, sezione, oldZNET)
        ini.Sezione = sezione
        readFromIni(ini)
    End Sub
    ''' <summary>
    ''' The two-argument form delegates with oldZNET False.
    ''' </summary>
    Public Overrides Sub Carica(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
        Me.Carica(ini, sezione, False)
    End Sub
    ''' <summary>
    ''' Same order as Carica: base save first, then the module's section is selected before
    ''' writeToIni.
    ''' </summary>
    Public Overrides Sub Salva(ByVal ini As Landador.Configurazione.INI, ByVal sezione As String)
        MyBase.Salva(ini, sezione)
        ini.Sezione = sezione
        writeToIni(ini)
    End Sub

End Class
End Namespace

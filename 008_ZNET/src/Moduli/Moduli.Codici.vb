Imports Landador.Utils

Namespace Moduli

#Region "Codici tipo/versione"

    ''' <summary>
    ''' Key of a module kind as the configuration routines of AsyncOp compare it:
    ''' Versione * 255 + Tipo (see Impostazioni.GetNewModulo, which builds the same keys).
    ''' Z10AI and Z10AI1 are the keys of the Z8AI and Z8AI_1 modules, read by read_Z8AI and read_Z8AI1.
    ''' </summary>
    Public Enum MTipo As Integer
        ZDIN1 = 1 * 255 + Config.TipoModulo.ZDIN
        ZDOUT = Config.TipoModulo.ZDOUT
        Z4TC1 = 1 * 255 + Config.TipoModulo.Z4TC
        Z4AI1 = 1 * 255 + Config.TipoModulo.Z4AI
        Z10DIN = Config.TipoModulo.Z10DIN
        Z10DIN_HW2 = 1 * 255 + Config.TipoModulo.Z10DIN
        Z10DOUT = Config.TipoModulo.Z10DOUT
        Z10AI = Config.TipoModulo.Z8AI
        Z10AI1 = 1 * 255 + Config.TipoModulo.Z8AI
        Z3AO = Config.TipoModulo.Z3AO
        Z3AO_1 = 1 * 255 + Config.TipoModulo.Z3AO
        ZDio = Config.TipoModulo.ZDIO
        Z203 = Config.TipoModulo.Z203
        Z203_1 = Config.TipoModulo.Z203_1
        Z204 = Config.TipoModulo.Z204
        Z4RTD2 = Config.TipoModulo.Z4RTD2
        Z4RTD2SI = Config.TipoModulo.Z4RTD2SI
        ZSG = Config.TipoModulo.ZSG
        ZSG2 = Config.TipoModulo.ZSG2
        Z8TC = Config.TipoModulo.Z8TC
        Z8NTC = Config.TipoModulo.Z8NTC
        ZC24DI = Config.TipoModulo.ZC24DI
        ZC24DO = Config.TipoModulo.ZC24DO
        Z16DI8DO = Config.TipoModulo.ZC16DI8DO
        S401s = Config.TipoModulo.S401s
        ZDAQPID = Config.TipoModulo.ZDAQPID
        S203TAD = Config.TipoModulo.S203TAD
        Z4DI2AI2DO = Config.TipoModulo.Z4DI2AI2DO
        Z4DI2AI2DO_1 = 1 * 255 + Config.TipoModulo.Z4DI2AI2DO_1
        Z5DI2DO = Config.TipoModulo.Z5DI2DO
        T201DCHxxxM = Config.TipoModulo.T201DCHxxxM
        T201DCHxxxMU = Config.TipoModulo.T201DCHxxxMU
    End Enum

    ''' <summary>
    ''' Module kinds a TWS target adds by itself (RTU expansion and key modules, and the tiles of
    ''' the older module view). None of them has an entry in the module catalogue (Moduli.xml), so
    ''' Impostazioni.GetNewModulo answers them with TipoModuloNonGestito; their values lie outside
    ''' the catalogue codes.
    ''' </summary>
    Public Enum TipoModulo As Integer
        keyPC = -200
        keyPLC_User = -201
        mt4C = -202
        mt4CTCP = -203
        mtTC2MRTU = -204
        mtWS4_Mach4_485 = -205
        mtWS4_Mini_485 = -206
        mtWS4_Mini_UO = -207
        ALARM = -208
        RISCALDIGITAL = -209
        IOMODULE = -210
        USER = Config.TipoModulo.USER
    End Enum

    Partial Public Class ZDIN
        ''' <summary>Key Versione * 255 + Tipo of this module kind.</summary>
        Public Const CostTipoVersione As Integer = Config.TipoModulo.ZDIN
    End Class

    Partial Public Class ZDIN_1
        Public Const CostTipoVersione As Integer = 1 * 255 + Config.TipoModulo.ZDIN
    End Class

    Partial Public Class Z10DIN
        Public Const CostTipoVersione As Integer = Config.TipoModulo.Z10DIN
    End Class

    Partial Public Class Z10DIN_HW2
        Public Const CostTipoVersione As Integer = 1 * 255 + Config.TipoModulo.Z10DIN
    End Class

    Partial Public Class Z4DI2AI2DO
        Public Const CostTipoVersione As Integer = Config.TipoModulo.Z4DI2AI2DO
    End Class

    Partial Public Class Z4DI2AI2DO_1
        Public Const CostTipoVersione As Integer = 1 * 255 + Config.TipoModulo.Z4DI2AI2DO_1
    End Class

    Partial Public Class Z5DI2DO
        Public Const CostTipoVersione As Integer = Config.TipoModulo.Z5DI2DO
    End Class

    Partial Public Class Z8NTC
        Public Const CostTipoVersione As Integer = Config.TipoModulo.Z8NTC
    End Class

    Partial Public Class miniRTU
        Public Const CostTipoVersione As Integer = Config.TipoModulo.MiniRTU
    End Class

    Partial Public Class S6001
        Public Const CostTipoVersione As Integer = Config.TipoModulo.S6001
    End Class

    Partial Public Class Z_PASS2S_IO
        Public Const CostTipoVersione As Integer = Config.TipoModulo.Z_PASS2S_IO
    End Class

    Partial Public Class R_PASS_S
        Public Const CostTipoVersione As Integer = Config.TipoModulo.R_PASS_S
    End Class

    Partial Public Class TWS4_IO
        Public Const CostTipoVersione As Integer = Config.TipoModulo.TWS4_IO
    End Class

#End Region

#Region "Codici di configurazione"

    Partial Public Class Z_TWS4_RT

        ''' <summary>
        ''' Mode of a DIGIO port (SettingInputOutput1..6): the codes the TWS4 firmware shares with
        ''' the Z-PASS2S-2 ports (see Controlli.ctlZ_PASS2S_2).
        ''' </summary>
        Public Enum StatoIOCode As Integer
            IngressoGenerico = 0
            AllarmeLocale = 1
            DisabilitazioneConnessioneRemota = 2
            UscitaGenerica = 10
            ToggleRemoto = 11
            ConnessioneRemotaAttiva = 12
        End Enum

        ''' <summary>Security level (SettingSicurezza, 1..3).</summary>
        Public Enum SicurezzaCode As Integer
            ConnessioneVPN = 1
            ServizioVPN = 2
            ConnessioneInternet = 3
        End Enum

        ''' <summary>ANAIN mode (SettingAnaIn1/2): 0 voltage, 1 current.</summary>
        Public Enum AnaInputCode As Integer
            Tensione_mV = 0
            Corrente_uA = 1
        End Enum

    End Class

    Partial Public Class TWS4_IO

        ''' <summary>Security levels of SettingSicurezza (1..4), lowest to highest.</summary>
        Public Const LevelVpn As Integer = 1
        Public Const LevelServizioVpn As Integer = 2
        Public Const LevelAttivaInternet As Integer = 3
        Public Const LevelAttivaSMS As Integer = 4

        ''' <summary>Mode of the first In/Out port (SettingInOut1): input only.</summary>
        Public Enum ModeTWS4_IO As Integer
            Input = PortInOutMode.ZPASS2S2_DisabilitazioneConnessioneRemota
        End Enum

        ''' <summary>Mode of the outputs and of the second In/Out port (SettingOutput2, SettingInOut2).</summary>
        Public Enum ModeTWS4_IO2 As Integer
            Input = PortInOutMode.ZPASS2S2_IngressoGenerico
            Output = PortInOutMode.ZPASS2S2_UscitaGenerica
        End Enum

    End Class

    Partial Public Class ZSG

        ''' <summary>
        ''' Registers the calibration commands address: Tara is the command register (tare and
        ''' full-scale acquisition commands are written there), Fs1 the first of the two full-scale
        ''' registers sent again before acquiring.
        ''' </summary>
        Public Enum RegistersEnum As Integer
            Fs1 = NReg.FONDO_SCALA_FL_H
            Tara = NReg.COMMAND
        End Enum

    End Class

    Partial Public Class Z203_1

        ''' <summary>Quantity sent on the retransmitted output (UscitaRitrasmessa), in the order of Z203_1_GrandezzaRitrasmessa.</summary>
        Public Enum uscite As Integer
            Vrms = 0
            Irms
            WATT
            VARrms
            freq
            cosf
        End Enum

    End Class

    Partial Public Class Z4TC_1

        ''' <summary>EPRFLG bit 0: an open thermocouple is not flagged as an error.</summary>
        Public Property EsclusioneTCaperta() As Boolean
            Get
                Return Registri(NReg.EPRFLG).Bit(0)
            End Get
            Set(ByVal Value As Boolean)
                Registri(NReg.EPRFLG).Bit(0) = Value
            End Set
        End Property

    End Class

#End Region

End Namespace

#Region "Modi delle porte I/O"

''' <summary>Mode codes of an In/Out port of the Z-PASS2S-2/TWS4 family.</summary>
Public Enum PortInOutMode As Integer
    ZPASS2S2_IngressoGenerico = 0
    ZPASS2S2_AllarmeLocale = 1
    ZPASS2S2_DisabilitazioneConnessioneRemota = 2
    ZPASS2S2_UscitaGenerica = 10
End Enum

''' <summary>Mode codes of an output port of the Z-PASS2S-2/TWS4 family.</summary>
Public Enum PortOutMode As Integer
    ZPASS2S2_UscitaGenerica = 10
    ZPASS2S2_ToggleRemoto = 11
    ZPASS2S2_ConnessioneRemotaAttiva = 12
End Enum

#End Region

Namespace Enums

    ''' <summary>Modes of the first In/Out port of the Z-PASS2S-2 (codes as in Controlli.ctlZ_PASS2S_2).</summary>
    Public Enum SettingInOut1 As Integer
        INGRESSO = PortInOutMode.ZPASS2S2_IngressoGenerico
        OUT_PRESENZA = PortInOutMode.ZPASS2S2_UscitaGenerica
    End Enum

    ''' <summary>Modes of the second In/Out port of the Z-PASS2S-2.</summary>
    Public Enum SettingInOut2 As Integer
        INGRESSO = PortInOutMode.ZPASS2S2_IngressoGenerico
        OUT_PRESENZA = PortInOutMode.ZPASS2S2_UscitaGenerica
    End Enum

    ''' <summary>Modes of the second output of the Z-PASS2S-2: a generic output the test page may switch, or the remote toggle.</summary>
    Public Enum SettingUscite As Integer
        OUT_TEMPO = PortOutMode.ZPASS2S2_UscitaGenerica
        TOGGLE_REMOTO = PortOutMode.ZPASS2S2_ToggleRemoto
    End Enum

End Namespace

''' <summary>Parity code of a module's serial port (the Parity property of the RTU-family modules): 0 none, 1 even, 2 odd.</summary>
Public Enum ParitySeriale As Integer
    Nessuna = 0
    Pari = 1
    Dispari = 2
End Enum

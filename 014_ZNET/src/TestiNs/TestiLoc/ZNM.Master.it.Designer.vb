Namespace TestiNs.TestiLoc
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.4.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Public Class frmMain
    
    Private Shared _resourceManager As Global.System.Resources.ResourceManager
    
    Private Shared _internalSyncObject As Object
    
    Private Shared _resourceCulture As Global.System.Globalization.CultureInfo
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Shared ReadOnly Property InternalSyncObject() As Object
        Get
            If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
            End If
            Return _internalSyncObject
        End Get
    End Property
    
    '''<summary>
    '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(_resourceManager, Nothing) Then
                SyncLock InternalSyncObject
                    If Object.ReferenceEquals(_resourceManager, Nothing) Then
                        Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.frmMain", GetType(frmMain).Assembly)
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, temp)
                    End If
                End SyncLock
            End If
            Return _resourceManager
        End Get
    End Property
    
    '''<summary>
    '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
    '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return _resourceCulture
        End Get
        Set
            _resourceCulture = value
        End Set
    End Property
    
    Public Shared ReadOnly Property Allarmi() As String
        Get
            Return ResourceManager.GetString("Allarmi", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllarmiAnalogici() As String
        Get
            Return ResourceManager.GetString("AllarmiAnalogici", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllarmiDigitali() As String
        Get
            Return ResourceManager.GetString("AllarmiDigitali", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllarmiStd() As String
        Get
            Return ResourceManager.GetString("AllarmiStd", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ApriProgetto() As String
        Get
            Return ResourceManager.GetString("ApriProgetto", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AutoreDelProgetto() As String
        Get
            Return ResourceManager.GetString("AutoreDelProgetto", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Blocchi() As String
        Get
            Return ResourceManager.GetString("Blocchi", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CmdResetTWS() As String
        Get
            Return ResourceManager.GetString("CmdResetTWS", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ComandiSMS() As String
        Get
            Return ResourceManager.GetString("ComandiSMS", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ConfHW() As String
        Get
            Return ResourceManager.GetString("ConfHW", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ConfigurazioneGeneraleVarLog() As String
        Get
            Return ResourceManager.GetString("ConfigurazioneGeneraleVarLog", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ConfigurazioneNonPresente() As String
        Get
            Return ResourceManager.GetString("ConfigurazioneNonPresente", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ConfScaricata() As String
        Get
            Return ResourceManager.GetString("ConfScaricata", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Connetti() As String
        Get
            Return ResourceManager.GetString("Connetti", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Contenuto() As String
        Get
            Return ResourceManager.GetString("Contenuto", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CopiaProgettoInCorso() As String
        Get
            Return ResourceManager.GetString("CopiaProgettoInCorso", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CPU() As String
        Get
            Return ResourceManager.GetString("CPU", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataCreazione() As String
        Get
            Return ResourceManager.GetString("DataCreazione", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property DataUltimaModifica() As String
        Get
            Return ResourceManager.GetString("DataUltimaModifica", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Disconnetti() As String
        Get
            Return ResourceManager.GetString("Disconnetti", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property DownloadConf() As String
        Get
            Return ResourceManager.GetString("DownloadConf", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property DownloadMod() As String
        Get
            Return ResourceManager.GetString("DownloadMod", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property EliminaModulo() As String
        Get
            Return ResourceManager.GetString("EliminaModulo", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Eliminato() As String
        Get
            Return ResourceManager.GetString("Eliminato", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileIsaGrafSalvati() As String
        Get
            Return ResourceManager.GetString("FileIsaGrafSalvati", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileIsagrafUploaded() As String
        Get
            Return ResourceManager.GetString("FileIsagrafUploaded", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileNonEsiste() As String
        Get
            Return ResourceManager.GetString("FileNonEsiste", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FileNonTrovato() As String
        Get
            Return ResourceManager.GetString("FileNonTrovato", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FTPterminata() As String
        Get
            Return ResourceManager.GetString("FTPterminata", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FunzioniAutomazione() As String
        Get
            Return ResourceManager.GetString("FunzioniAutomazione", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FunzioniTelecontrollo() As String
        Get
            Return ResourceManager.GetString("FunzioniTelecontrollo", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Generico() As String
        Get
            Return ResourceManager.GetString("Generico", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ImpostazioniComuni() As String
        Get
            Return ResourceManager.GetString("ImpostazioniComuni", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ImpostazioniModulo() As String
        Get
            Return ResourceManager.GetString("ImpostazioniModulo", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ImpostazioniProgetto() As String
        Get
            Return ResourceManager.GetString("ImpostazioniProgetto", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ImpostazioniTWS() As String
        Get
            Return ResourceManager.GetString("ImpostazioniTWS", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Ind() As String
        Get
            Return ResourceManager.GetString("Ind", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property LetturaConfigurazione() As String
        Get
            Return ResourceManager.GetString("LetturaConfigurazione", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property LogDatiGruppo() As String
        Get
            Return ResourceManager.GetString("LogDatiGruppo", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ModuliUtente() As String
        Get
            Return ResourceManager.GetString("ModuliUtente", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NellaLetturaDi() As String
        Get
            Return ResourceManager.GetString("NellaLetturaDi", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NoCOMlibere() As String
        Get
            Return ResourceManager.GetString("NoCOMlibere", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property NomeDelProgetto() As String
        Get
            Return ResourceManager.GetString("NomeDelProgetto", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property OccupazioneTotale() As String
        Get
            Return ResourceManager.GetString("OccupazioneTotale", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property OnlineScarica2() As String
        Get
            Return ResourceManager.GetString("OnlineScarica2", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property OnlineScarica3() As String
        Get
            Return ResourceManager.GetString("OnlineScarica3", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ProgettoAperto() As String
        Get
            Return ResourceManager.GetString("ProgettoAperto", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ProgettoChiuso() As String
        Get
            Return ResourceManager.GetString("ProgettoChiuso", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ProgettoCreato() As String
        Get
            Return ResourceManager.GetString("ProgettoCreato", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ProgettoSalvato() As String
        Get
            Return ResourceManager.GetString("ProgettoSalvato", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ResetEseguito() As String
        Get
            Return ResourceManager.GetString("ResetEseguito", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ResetTWS() As String
        Get
            Return ResourceManager.GetString("ResetTWS", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property RestartPLC() As String
        Get
            Return ResourceManager.GetString("RestartPLC", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property RestartTWS() As String
        Get
            Return ResourceManager.GetString("RestartTWS", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property RotazionePompe() As String
        Get
            Return ResourceManager.GetString("RotazionePompe", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property SalvareProgetto() As String
        Get
            Return ResourceManager.GetString("SalvareProgetto", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ScaricaFase2a() As String
        Get
            Return ResourceManager.GetString("ScaricaFase2a", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ScaricaFase2c() As String
        Get
            Return ResourceManager.GetString("ScaricaFase2c", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ScritturaEEPROM() As String
        Get
            Return ResourceManager.GetString("ScritturaEEPROM", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property StartPLC() As String
        Get
            Return ResourceManager.GetString("StartPLC", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property StartTWS() As String
        Get
            Return ResourceManager.GetString("StartTWS", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property StatiSMS() As String
        Get
            Return ResourceManager.GetString("StatiSMS", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property StatoConnesso() As String
        Get
            Return ResourceManager.GetString("StatoConnesso", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property StatoDisconnesso() As String
        Get
            Return ResourceManager.GetString("StatoDisconnesso", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property StatoPLC() As String
        Get
            Return ResourceManager.GetString("StatoPLC", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property StatoTWS() As String
        Get
            Return ResourceManager.GetString("StatoTWS", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property StopPLC() As String
        Get
            Return ResourceManager.GetString("StopPLC", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property StopTWS() As String
        Get
            Return ResourceManager.GetString("StopTWS", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property uRTU_ConnessioneRemota() As String
        Get
            Return ResourceManager.GetString("uRTU_ConnessioneRemota", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property uRTU_DownloadDati() As String
        Get
            Return ResourceManager.GetString("uRTU_DownloadDati", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property VariabiliDigitali() As String
        Get
            Return ResourceManager.GetString("VariabiliDigitali", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property VariabiliIEC() As String
        Get
            Return ResourceManager.GetString("VariabiliIEC", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property VariabiliIO() As String
        Get
            Return ResourceManager.GetString("VariabiliIO", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property VariabiliLog() As String
        Get
            Return ResourceManager.GetString("VariabiliLog", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property VariabiliModulo() As String
        Get
            Return ResourceManager.GetString("VariabiliModulo", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property VariabiliPLC() As String
        Get
            Return ResourceManager.GetString("VariabiliPLC", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property VariabiliTrend() As String
        Get
            Return ResourceManager.GetString("VariabiliTrend", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ZipScaricato() As String
        Get
            Return ResourceManager.GetString("ZipScaricato", _resourceCulture)
        End Get
    End Property
    
    Public Shared Function CmdResetTWSFormat(arg0 As Object) As String
        Return String.Format(_resourceCulture, CmdResetTWS, arg0)
    End Function
    
    Public Shared Function ConfigurazioneNonPresenteFormat(arg0 As Object) As String
        Return String.Format(_resourceCulture, ConfigurazioneNonPresente, arg0)
    End Function
    
    Public Shared Function FileNonEsisteFormat(arg0 As Object) As String
        Return String.Format(_resourceCulture, FileNonEsiste, arg0)
    End Function
    
    Public Shared Function FileNonTrovatoFormat(arg0 As Object) As String
        Return String.Format(_resourceCulture, FileNonTrovato, arg0)
    End Function
    
    Public Shared Function ImpostazioniTWSFormat(arg0 As Object) As String
        Return String.Format(_resourceCulture, ImpostazioniTWS, arg0)
    End Function
    
    Public Shared Function LogDatiGruppoFormat(arg0 As Object) As String
        Return String.Format(_resourceCulture, LogDatiGruppo, arg0)
    End Function
    
    Public Shared Function ResetTWSFormat(arg0 As Object) As String
        Return String.Format(_resourceCulture, ResetTWS, arg0)
    End Function
    
    Public Shared Function RestartTWSFormat(arg0 As Object) As String
        Return String.Format(_resourceCulture, RestartTWS, arg0)
    End Function
    
    Public Shared Function ScaricaFase2aFormat(arg0 As Object) As String
        Return String.Format(_resourceCulture, ScaricaFase2a, arg0)
    End Function
    
    Public Shared Function StartTWSFormat(arg0 As Object) As String
        Return String.Format(_resourceCulture, StartTWS, arg0)
    End Function
    
    Public Shared Function StatoTWSFormat(arg0 As Object) As String
        Return String.Format(_resourceCulture, StatoTWS, arg0)
    End Function
    
    Public Shared Function StopTWSFormat(arg0 As Object) As String
        Return String.Format(_resourceCulture, StopTWS, arg0)
    End Function
    '''<summary>
    '''  Contiene i nomi delle risorse
    '''</summary>
    Public Class ResourceNames
        Public Const Allarmi As String = "Allarmi"
        Public Const AllarmiAnalogici As String = "AllarmiAnalogici"
        Public Const AllarmiDigitali As String = "AllarmiDigitali"
        Public Const AllarmiStd As String = "AllarmiStd"
        Public Const ApriProgetto As String = "ApriProgetto"
        Public Const AutoreDelProgetto As String = "AutoreDelProgetto"
        Public Const Blocchi As String = "Blocchi"
        Public Const CmdResetTWS As String = "CmdResetTWS"
        Public Const ComandiSMS As String = "ComandiSMS"
        Public Const ConfHW As String = "ConfHW"
        Public Const ConfigurazioneGeneraleVarLog As String = "ConfigurazioneGeneraleVarLog"
        Public Const ConfigurazioneNonPresente As String = "ConfigurazioneNonPresente"
        Public Const ConfScaricata As String = "ConfScaricata"
        Public Const Connetti As String = "Connetti"
        Public Const Contenuto As String = "Contenuto"
        Public Const CopiaProgettoInCorso As String = "CopiaProgettoInCorso"
        Public Const CPU As String = "CPU"
        Public Const DataCreazione As String = "DataCreazione"
        Public Const DataUltimaModifica As String = "DataUltimaModifica"
        Public Const Disconnetti As String = "Disconnetti"
        Public Const DownloadConf As String = "DownloadConf"
        Public Const DownloadMod As String = "DownloadMod"
        Public Const EliminaModulo As String = "EliminaModulo"
        Public Const Eliminato As String = "Eliminato"
        Public Const FileIsaGrafSalvati As String = "FileIsaGrafSalvati"
        Public Const FileIsagrafUploaded As String = "FileIsagrafUploaded"
        Public Const FileNonEsiste As String = "FileNonEsiste"
        Public Const FileNonTrovato As String = "FileNonTrovato"
        Public Const FTPterminata As String = "FTPterminata"
        Public Const FunzioniAutomazione As String = "FunzioniAutomazione"
        Public Const FunzioniTelecontrollo As String = "FunzioniTelecontrollo"
        Public Const Generico As String = "Generico"
        Public Const ImpostazioniComuni As String = "ImpostazioniComuni"
        Public Const ImpostazioniModulo As String = "ImpostazioniModulo"
        Public Const ImpostazioniProgetto As String = "ImpostazioniProgetto"
        Public Const ImpostazioniTWS As String = "ImpostazioniTWS"
        Public Const Ind As String = "Ind"
        Public Const LetturaConfigurazione As String = "LetturaConfigurazione"
        Public Const LogDatiGruppo As String = "LogDatiGruppo"
        Public Const ModuliUtente As String = "ModuliUtente"
        Public Const NellaLetturaDi As String = "NellaLetturaDi"
        Public Const NoCOMlibere As String = "NoCOMlibere"
        Public Const NomeDelProgetto As String = "NomeDelProgetto"
        Public Const OccupazioneTotale As String = "OccupazioneTotale"
        Public Const OnlineScarica2 As String = "OnlineScarica2"
        Public Const OnlineScarica3 As String = "OnlineScarica3"
        Public Const ProgettoAperto As String = "ProgettoAperto"
        Public Const ProgettoChiuso As String = "ProgettoChiuso"
        Public Const ProgettoCreato As String = "ProgettoCreato"
        Public Const ProgettoSalvato As String = "ProgettoSalvato"
        Public Const ResetEseguito As String = "ResetEseguito"
        Public Const ResetTWS As String = "ResetTWS"
        Public Const RestartPLC As String = "RestartPLC"
        Public Const RestartTWS As String = "RestartTWS"
        Public Const RotazionePompe As String = "RotazionePompe"
        Public Const SalvareProgetto As String = "SalvareProgetto"
        Public Const ScaricaFase2a As String = "ScaricaFase2a"
        Public Const ScaricaFase2c As String = "ScaricaFase2c"
        Public Const ScritturaEEPROM As String = "ScritturaEEPROM"
        Public Const StartPLC As String = "StartPLC"
        Public Const StartTWS As String = "StartTWS"
        Public Const StatiSMS As String = "StatiSMS"
        Public Const StatoConnesso As String = "StatoConnesso"
        Public Const StatoDisconnesso As String = "StatoDisconnesso"
        Public Const StatoPLC As String = "StatoPLC"
        Public Const StatoTWS As String = "StatoTWS"
        Public Const StopPLC As String = "StopPLC"
        Public Const StopTWS As String = "StopTWS"
        Public Const uRTU_ConnessioneRemota As String = "uRTU_ConnessioneRemota"
        Public Const uRTU_DownloadDati As String = "uRTU_DownloadDati"
        Public Const VariabiliDigitali As String = "VariabiliDigitali"
        Public Const VariabiliIEC As String = "VariabiliIEC"
        Public Const VariabiliIO As String = "VariabiliIO"
        Public Const VariabiliLog As String = "VariabiliLog"
        Public Const VariabiliModulo As String = "VariabiliModulo"
        Public Const VariabiliPLC As String = "VariabiliPLC"
        Public Const VariabiliTrend As String = "VariabiliTrend"
        Public Const ZipScaricato As String = "ZipScaricato"
    End Class
End Class

<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.4.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Public Class frmModuli
    
    Private Shared _resourceManager As Global.System.Resources.ResourceManager
    
    Private Shared _internalSyncObject As Object
    
    Private Shared _resourceCulture As Global.System.Globalization.CultureInfo
    
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Shared ReadOnly Property InternalSyncObject() As Object
        Get
            If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
            End If
            Return _internalSyncObject
        End Get
    End Property
    
    '''<summary>
    '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(_resourceManager, Nothing) Then
                SyncLock InternalSyncObject
                    If Object.ReferenceEquals(_resourceManager, Nothing) Then
                        Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.frmModuli", GetType(frmModuli).Assembly)
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, temp)
                    End If
                End SyncLock
            End If
            Return _resourceManager
        End Get
    End Property
    
    '''<summary>
    '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
    '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return _resourceCulture
        End Get
        Set
            _resourceCulture = value
        End Set
    End Property
    
    Public Shared ReadOnly Property AddressAlreadyPresent() As String
        Get
            Return ResourceManager.GetString("AddressAlreadyPresent", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property AggDatiInCorso() As String
        Get
            Return ResourceManager.GetString("AggDatiInCorso", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property CaricamentoConf() As String
        Get
            Return ResourceManager.GetString("CaricamentoConf", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ChiusuraConDatiNonValidi() As String
        Get
            Return ResourceManager.GetString("ChiusuraConDatiNonValidi", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrLetturaDi() As String
        Get
            Return ResourceManager.GetString("ErrLetturaDi", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ErrScritturaDi() As String
        Get
            Return ResourceManager.GetString("ErrScritturaDi", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property FineTest() As String
        Get
            Return ResourceManager.GetString("FineTest", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property InizioTest() As String
        Get
            Return ResourceManager.GetString("InizioTest", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property InviaConfig() As String
        Get
            Return ResourceManager.GetString("InviaConfig", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property LeggiConfig() As String
        Get
            Return ResourceManager.GetString("LeggiConfig", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property LettNegativa() As String
        Get
            Return ResourceManager.GetString("LettNegativa", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property LettPositiva() As String
        Get
            Return ResourceManager.GetString("LettPositiva", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property LetturaUscite() As String
        Get
            Return ResourceManager.GetString("LetturaUscite", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property Nessuno() As String
        Get
            Return ResourceManager.GetString("Nessuno", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ResetModulo() As String
        Get
            Return ResourceManager.GetString("ResetModulo", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ResetStato() As String
        Get
            Return ResourceManager.GetString("ResetStato", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ScaricamentoConf() As String
        Get
            Return ResourceManager.GetString("ScaricamentoConf", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ScritturaUscite() As String
        Get
            Return ResourceManager.GetString("ScritturaUscite", _resourceCulture)
        End Get
    End Property
    
    Public Shared ReadOnly Property ScritturaUsciteOK() As String
        Get
            Return ResourceManager.GetString("ScritturaUsciteOK", _resourceCulture)
        End Get
    End Property
    
    Public Shared Function ErrLetturaDiFormat(arg0 As Object, arg1 As Object) As String
        Return String.Format(_resourceCulture, ErrLetturaDi, arg0, arg1)
    End Function
    
    Public Shared Function ErrScritturaDiFormat(arg0 As Object, arg1 As Object) As String
        Return String.Format(_resourceCulture, ErrScritturaDi, arg0, arg1)
    End Function
    '''<summary>
    '''  Contiene i nomi delle risorse
    '''</summary>
    Public Class ResourceNames
        Public Const AddressAlreadyPresent As String = "AddressAlreadyPresent"
        Public Const AggDatiInCorso As String = "AggDatiInCorso"
        Public Const CaricamentoConf As String = "CaricamentoConf"
        Public Const ChiusuraConDatiNonValidi As String = "ChiusuraConDatiNonValidi"
        Public Const ErrLetturaDi As String = "ErrLetturaDi"
        Public Const ErrScritturaDi As String = "ErrScritturaDi"
        Public Const FineTest As String = "FineTest"
        Public Const InizioTest As String = "InizioTest"
        Public Const InviaConfig As String = "InviaConfig"
        Public Const LeggiConfig As String = "LeggiConfig"
        Public Const LettNegativa As String = "LettNegativa"
        Public Const LettPositiva As String = "LettPositiva"
        Public Const LetturaUscite As String = "LetturaUscite"
        Public Const Nessuno As String = "Nessuno"
        Public Const ResetModulo As String = "ResetModulo"
        Public Const ResetStato As String = "ResetStato"
        Public Const ScaricamentoConf As String = "ScaricamentoConf"
        Public Const ScritturaUscite As String = "ScritturaUscite"
        Public Const ScritturaUsciteOK As String = "ScritturaUsciteOK"
    End Class
End Class
End Namespace

Namespace TestiNs.TestiLoc
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Class frmMain

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
        End Sub

        '''<summary>
        '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.frmMain", GetType(frmMain).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
        '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Public Shared ReadOnly Property Allarmi() As String
            Get
                Return ResourceManager.GetString("Allarmi", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AllarmiAnalogici() As String
            Get
                Return ResourceManager.GetString("AllarmiAnalogici", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AllarmiDigitali() As String
            Get
                Return ResourceManager.GetString("AllarmiDigitali", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AllarmiStd() As String
            Get
                Return ResourceManager.GetString("AllarmiStd", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ApriProgetto() As String
            Get
                Return ResourceManager.GetString("ApriProgetto", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AutoreDelProgetto() As String
            Get
                Return ResourceManager.GetString("AutoreDelProgetto", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property BadUser() As String
            Get
                Return ResourceManager.GetString("BadUser", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Blocchi() As String
            Get
                Return ResourceManager.GetString("Blocchi", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CambioCPU() As String
            Get
                Return ResourceManager.GetString("CambioCPU", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CancellazioneFileInCorso() As String
            Get
                Return ResourceManager.GetString("CancellazioneFileInCorso", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CartellaPresente() As String
            Get
                Return ResourceManager.GetString("CartellaPresente", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ChooseFolderZip() As String
            Get
                Return ResourceManager.GetString("ChooseFolderZip", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CmdResetTWS() As String
            Get
                Return ResourceManager.GetString("CmdResetTWS", resourceCulture)
            End Get
        End Property

        Public Shared Function CmdResetTWSFormat(ByVal arg0 As Object) As String
            Return String.Format(resourceCulture, CmdResetTWS, arg0)
        End Function

        Public Shared ReadOnly Property CnfRete_Filter() As String
            Get
                Return ResourceManager.GetString("CnfRete_Filter", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CnfRete_IndirizzoAutomatico() As String
            Get
                Return ResourceManager.GetString("CnfRete_IndirizzoAutomatico", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CnfRete_IndirizzoStatico() As String
            Get
                Return ResourceManager.GetString("CnfRete_IndirizzoStatico", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CnfRete_NoSchede() As String
            Get
                Return ResourceManager.GetString("CnfRete_NoSchede", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CnfRete_RipristinaConfig() As String
            Get
                Return ResourceManager.GetString("CnfRete_RipristinaConfig", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CnfRete_SalvaConfig() As String
            Get
                Return ResourceManager.GetString("CnfRete_SalvaConfig", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CnfRete_SchedaDiRete() As String
            Get
                Return ResourceManager.GetString("CnfRete_SchedaDiRete", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CnfRete_VerificaIndirizzoStatico() As String
            Get
                Return ResourceManager.GetString("CnfRete_VerificaIndirizzoStatico", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CnfRete_VerificaProxy() As String
            Get
                Return ResourceManager.GetString("CnfRete_VerificaProxy", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CnfRete_VerificaScheda() As String
            Get
                Return ResourceManager.GetString("CnfRete_VerificaScheda", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ComandiSMS() As String
            Get
                Return ResourceManager.GetString("ComandiSMS", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ComandoNonSupportato() As String
            Get
                Return ResourceManager.GetString("ComandoNonSupportato", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ConfDaLeggere() As String
            Get
                Return ResourceManager.GetString("ConfDaLeggere", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ConfHW() As String
            Get
                Return ResourceManager.GetString("ConfHW", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ConfigurazioneGeneraleVarLog() As String
            Get
                Return ResourceManager.GetString("ConfigurazioneGeneraleVarLog", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ConfigurazioneNonPresente() As String
            Get
                Return ResourceManager.GetString("ConfigurazioneNonPresente", resourceCulture)
            End Get
        End Property

        Public Shared Function ConfigurazioneNonPresenteFormat(ByVal arg0 As Object) As String
            Return String.Format(resourceCulture, "{0}: {1}", ConfigurazioneNonPresente, arg0)
        End Function

        Public Shared ReadOnly Property ConfInviata() As String
            Get
                Return ResourceManager.GetString("ConfInviata", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ConfLetta() As String
            Get
                Return ResourceManager.GetString("ConfLetta", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Connetti() As String
            Get
                Return ResourceManager.GetString("Connetti", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Contenuto() As String
            Get
                Return ResourceManager.GetString("Contenuto", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CopiaProgettoInCorso() As String
            Get
                Return ResourceManager.GetString("CopiaProgettoInCorso", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CPU() As String
            Get
                Return ResourceManager.GetString("CPU", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CreatoFile() As String
            Get
                Return ResourceManager.GetString("CreatoFile", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CreazioneArchivioProgetto() As String
            Get
                Return ResourceManager.GetString("CreazioneArchivioProgetto", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CyberSecurityFineLettura() As String
            Get
                Return ResourceManager.GetString("CyberSecurityFineLettura", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CyberSecurityInizioLettura() As String
            Get
                Return ResourceManager.GetString("CyberSecurityInizioLettura", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property DataCreazione() As String
            Get
                Return ResourceManager.GetString("DataCreazione", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property DataUltimaModifica() As String
            Get
                Return ResourceManager.GetString("DataUltimaModifica", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Disconnetti() As String
            Get
                Return ResourceManager.GetString("Disconnetti", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property DownloadConf() As String
            Get
                Return ResourceManager.GetString("DownloadConf", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property DownloadMod() As String
            Get
                Return ResourceManager.GetString("DownloadMod", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property EliminaModulo() As String
            Get
                Return ResourceManager.GetString("EliminaModulo", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Eliminato() As String
            Get
                Return ResourceManager.GetString("Eliminato", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property FileCancellato() As String
            Get
                Return ResourceManager.GetString("FileCancellato", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property FileInviato() As String
            Get
                Return ResourceManager.GetString("FileInviato", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property FileIsaGrafSalvati() As String
            Get
                Return ResourceManager.GetString("FileIsaGrafSalvati", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property FileIsagrafUploaded() As String
            Get
                Return ResourceManager.GetString("FileIsagrafUploaded", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property FileNonEsiste() As String
            Get
                Return ResourceManager.GetString("FileNonEsiste", resourceCulture)
            End Get
        End Property

        Public Shared Function FileNonEsisteFormat(ByVal arg0 As Object) As String
            Return String.Format(resourceCulture, FileNonEsiste, arg0)
        End Function

        Public Shared ReadOnly Property FileNonTrovato() As String
            Get
                Return ResourceManager.GetString("FileNonTrovato", resourceCulture)
            End Get
        End Property

        Public Shared Function FileNonTrovatoFormat(ByVal arg0 As Object) As String
            Return String.Format(resourceCulture, FileNonTrovato, arg0)
        End Function

        Public Shared ReadOnly Property FilePrelevato() As String
            Get
                Return ResourceManager.GetString("FilePrelevato", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property FTPterminata() As String
            Get
                Return ResourceManager.GetString("FTPterminata", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property FunzioniAutomazione() As String
            Get
                Return ResourceManager.GetString("FunzioniAutomazione", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property FunzioniTelecontrollo() As String
            Get
                Return ResourceManager.GetString("FunzioniTelecontrollo", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Generico() As String
            Get
                Return ResourceManager.GetString("Generico", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ImpostazioniComuni() As String
            Get
                Return ResourceManager.GetString("ImpostazioniComuni", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ImpostazioniModulo() As String
            Get
                Return ResourceManager.GetString("ImpostazioniModulo", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ImpostazioniProgetto() As String
            Get
                Return ResourceManager.GetString("ImpostazioniProgetto", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ImpostazioniTWS() As String
            Get
                Return ResourceManager.GetString("ImpostazioniTWS", resourceCulture)
            End Get
        End Property

        Public Shared Function ImpostazioniTWSFormat(ByVal arg0 As Object) As String
            Return String.Format(resourceCulture, ImpostazioniTWS, arg0)
        End Function

        Public Shared ReadOnly Property Ind() As String
            Get
                Return ResourceManager.GetString("Ind", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property IndirizzoPresente() As String
            Get
                Return ResourceManager.GetString("IndirizzoPresente", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property InviareSenzaLettura() As String
            Get
                Return ResourceManager.GetString("InviareSenzaLettura", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property InvioConfigurazioneVuota() As String
            Get
                Return ResourceManager.GetString("InvioConfigurazioneVuota", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property InvioFileInCorso() As String
            Get
                Return ResourceManager.GetString("InvioFileInCorso", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property InvioSenzaLettura() As String
            Get
                Return ResourceManager.GetString("InvioSenzaLettura", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property LeggiPrimaDiInviare() As String
            Get
                Return ResourceManager.GetString("LeggiPrimaDiInviare", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property LetturaConfigurazione() As String
            Get
                Return ResourceManager.GetString("LetturaConfigurazione", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property LinkInfo() As String
            Get
                Return ResourceManager.GetString("LinkInfo", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property LogDatiGruppo() As String
            Get
                Return ResourceManager.GetString("LogDatiGruppo", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ModuliUtente() As String
            Get
                Return ResourceManager.GetString("ModuliUtente", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ModuliUtenteProgetto() As String
            Get
                Return ResourceManager.GetString("ModuliUtenteProgetto", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property NellaLetturaDi() As String
            Get
                Return ResourceManager.GetString("NellaLetturaDi", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property NoCOMlibere() As String
            Get
                Return ResourceManager.GetString("NoCOMlibere", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property NomeDelProgetto() As String
            Get
                Return ResourceManager.GetString("NomeDelProgetto", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property OccupazioneTotale() As String
            Get
                Return ResourceManager.GetString("OccupazioneTotale", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property OnlineScarica2() As String
            Get
                Return ResourceManager.GetString("OnlineScarica2", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property OnlineScarica3() As String
            Get
                Return ResourceManager.GetString("OnlineScarica3", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property PrelievoFileInCorso() As String
            Get
                Return ResourceManager.GetString("PrelievoFileInCorso", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ProgettoAperto() As String
            Get
                Return ResourceManager.GetString("ProgettoAperto", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ProgettoChiuso() As String
            Get
                Return ResourceManager.GetString("ProgettoChiuso", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ProgettoCreato() As String
            Get
                Return ResourceManager.GetString("ProgettoCreato", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ProgettoSalvato() As String
            Get
                Return ResourceManager.GetString("ProgettoSalvato", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ResetEseguito() As String
            Get
                Return ResourceManager.GetString("ResetEseguito", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ResetTWS() As String
            Get
                Return ResourceManager.GetString("ResetTWS", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property RestartPLC() As String
            Get
                Return ResourceManager.GetString("RestartPLC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property RestartTWS() As String
            Get
                Return ResourceManager.GetString("RestartTWS", resourceCulture)
            End Get
        End Property

        Public Shared Function RestartTWSFormat(ByVal arg0 As Object) As String
            Return String.Format(resourceCulture, RestartTWS, arg0)
        End Function

        Public Shared ReadOnly Property RotazionePompe() As String
            Get
                Return ResourceManager.GetString("RotazionePompe", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SalvareProgetto() As String
            Get
                Return ResourceManager.GetString("SalvareProgetto", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ScritturaEEPROM() As String
            Get
                Return ResourceManager.GetString("ScritturaEEPROM", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property StartPLC() As String
            Get
                Return ResourceManager.GetString("StartPLC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property StartTWS() As String
            Get
                Return ResourceManager.GetString("StartTWS", resourceCulture)
            End Get
        End Property

        Public Shared Function StartTWSFormat(ByVal arg0 As Object) As String
            Return String.Format(resourceCulture, StartTWS, arg0)
        End Function

        Public Shared ReadOnly Property StatiSMS() As String
            Get
                Return ResourceManager.GetString("StatiSMS", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property StatoConnesso() As String
            Get
                Return ResourceManager.GetString("StatoConnesso", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property StatoDisconnesso() As String
            Get
                Return ResourceManager.GetString("StatoDisconnesso", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property StatoPLC() As String
            Get
                Return ResourceManager.GetString("StatoPLC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property StatoTWS() As String
            Get
                Return ResourceManager.GetString("StatoTWS", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property StopPLC() As String
            Get
                Return ResourceManager.GetString("StopPLC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property StopTWS() As String
            Get
                Return ResourceManager.GetString("StopTWS", resourceCulture)
            End Get
        End Property

        Public Shared Function StopTWSFormat(ByVal arg0 As Object) As String
            Return String.Format(resourceCulture, StopTWS, arg0)
        End Function

        Public Shared ReadOnly Property StratonProjectClosed() As String
            Get
                Return ResourceManager.GetString("StratonProjectClosed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property StratonProjectNotClosed() As String
            Get
                Return ResourceManager.GetString("StratonProjectNotClosed", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property uRTU_ConnessioneRemota() As String
            Get
                Return ResourceManager.GetString("uRTU_ConnessioneRemota", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property uRTU_DownloadDati() As String
            Get
                Return ResourceManager.GetString("uRTU_DownloadDati", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property VariabiliCalcolate() As String
            Get
                Return ResourceManager.GetString("VariabiliCalcolate", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property VariabiliDigitali() As String
            Get
                Return ResourceManager.GetString("VariabiliDigitali", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property VariabiliIEC() As String
            Get
                Return ResourceManager.GetString("VariabiliIEC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property VariabiliIO() As String
            Get
                Return ResourceManager.GetString("VariabiliIO", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property VariabiliLog() As String
            Get
                Return ResourceManager.GetString("VariabiliLog", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property VariabiliModulo() As String
            Get
                Return ResourceManager.GetString("VariabiliModulo", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property VariabiliPLC() As String
            Get
                Return ResourceManager.GetString("VariabiliPLC", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property VariabiliS7() As String
            Get
                Return ResourceManager.GetString("VariabiliS7", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property VariabiliTrend() As String
            Get
                Return ResourceManager.GetString("VariabiliTrend", resourceCulture)
            End Get
        End Property
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Class Z_PASS2S_RT

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
        End Sub

        '''<summary>
        '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.Z_PASS2S_RT", GetType(Z_PASS2S_RT).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
        '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Public Shared ReadOnly Property AllarmeLocale() As String
            Get
                Return ResourceManager.GetString("AllarmeLocale", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CartellaLogCondivisa() As String
            Get
                Return ResourceManager.GetString("CartellaLogCondivisa", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ConnessioneInternet() As String
            Get
                Return ResourceManager.GetString("ConnessioneInternet", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ConnessioneRemotaAttiva() As String
            Get
                Return ResourceManager.GetString("ConnessioneRemotaAttiva", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ConnessioneVPN() As String
            Get
                Return ResourceManager.GetString("ConnessioneVPN", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Corrente_uA() As String
            Get
                Return ResourceManager.GetString("Corrente_uA", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property DisabilitazioneConnessioneRemota() As String
            Get
                Return ResourceManager.GetString("DisabilitazioneConnessioneRemota", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property IngressoGenerico() As String
            Get
                Return ResourceManager.GetString("IngressoGenerico", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ModemAbilitato() As String
            Get
                Return ResourceManager.GetString("ModemAbilitato", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Nessuno() As String
            Get
                Return ResourceManager.GetString("Nessuno", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property RComm() As String
            Get
                Return ResourceManager.GetString("RComm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ServizioSMS() As String
            Get
                Return ResourceManager.GetString("ServizioSMS", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ServizioVPN() As String
            Get
                Return ResourceManager.GetString("ServizioVPN", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Tensione_mV() As String
            Get
                Return ResourceManager.GetString("Tensione_mV", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ToggleRemoto() As String
            Get
                Return ResourceManager.GetString("ToggleRemoto", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property UscitaGenerica() As String
            Get
                Return ResourceManager.GetString("UscitaGenerica", resourceCulture)
            End Get
        End Property
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Class Z_TWS4_RT

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
        End Sub

        '''<summary>
        '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.Z_TWS4_RT", GetType(Z_TWS4_RT).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
        '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Public Shared ReadOnly Property AllarmeLocale() As String
            Get
                Return ResourceManager.GetString("AllarmeLocale", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CartellaLogCondivisa() As String
            Get
                Return ResourceManager.GetString("CartellaLogCondivisa", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ConnessioneInternet() As String
            Get
                Return ResourceManager.GetString("ConnessioneInternet", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ConnessioneRemotaAttiva() As String
            Get
                Return ResourceManager.GetString("ConnessioneRemotaAttiva", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ConnessioneVPN() As String
            Get
                Return ResourceManager.GetString("ConnessioneVPN", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Corrente_uA() As String
            Get
                Return ResourceManager.GetString("Corrente_uA", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property DisabilitazioneConnessioneRemota() As String
            Get
                Return ResourceManager.GetString("DisabilitazioneConnessioneRemota", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property IngressoGenerico() As String
            Get
                Return ResourceManager.GetString("IngressoGenerico", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ModemAbilitato() As String
            Get
                Return ResourceManager.GetString("ModemAbilitato", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Nessuno() As String
            Get
                Return ResourceManager.GetString("Nessuno", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property RComm() As String
            Get
                Return ResourceManager.GetString("RComm", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ServizioSMS() As String
            Get
                Return ResourceManager.GetString("ServizioSMS", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ServizioVPN() As String
            Get
                Return ResourceManager.GetString("ServizioVPN", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Tensione_mV() As String
            Get
                Return ResourceManager.GetString("Tensione_mV", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ToggleRemoto() As String
            Get
                Return ResourceManager.GetString("ToggleRemoto", resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property UscitaGenerica() As String
            Get
                Return ResourceManager.GetString("UscitaGenerica", resourceCulture)
            End Get
        End Property
    End Class

End Namespace

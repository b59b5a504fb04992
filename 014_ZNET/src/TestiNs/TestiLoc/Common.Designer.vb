Option Strict On
Option Explicit On
Imports System


Namespace TestiNs.TestiLoc
'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Reflection.ObfuscationAttribute(Exclude:=true, ApplyToMembers:=true)> _
Public Class Common

    Private Shared _resourceManager As Global.System.Resources.ResourceManager

    Private Shared _internalSyncObject As Object

    Private Shared _resourceCulture As Global.System.Globalization.CultureInfo

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Shared ReadOnly Property InternalSyncObject() As Object
        Get
            If object.ReferenceEquals(_internalSyncObject, Nothing) Then
                Dim tmpObj As New Object
                Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, tmpObj, Nothing)
            End If
            Return _internalSyncObject
        End Get
    End Property

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If object.ReferenceEquals(_resourceManager, Nothing) Then
                SyncLock InternalSyncObject
                    If object.ReferenceEquals(_resourceManager, Nothing) Then
                        Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.Common", GetType(Common).Assembly)
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, temp)
                    End If
                End SyncLock
            End If
            Return _resourceManager
        End Get
    End Property

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return _resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            _resourceCulture = value
        End Set
    End Property

    Public Shared ReadOnly Property Abilitato() As String
        Get
            Return ResourceManager.GetString("Abilitato", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property AllarmiDR() As String
        Get
            Return ResourceManager.GetString("AllarmiDR", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Annullamento() As String
        Get
            Return ResourceManager.GetString("Annullamento", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property AperturaAnnullata() As String
        Get
            Return ResourceManager.GetString("AperturaAnnullata", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property AttivazioneFTP() As String
        Get
            Return ResourceManager.GetString("AttivazioneFTP", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property BadCartellaProgetti() As String
        Get
            Return ResourceManager.GetString("BadCartellaProgetti", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CambioDirectory() As String
        Get
            Return ResourceManager.GetString("CambioDirectory", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Canali() As String
        Get
            Return ResourceManager.GetString("Canali", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CanaliCalcolati() As String
        Get
            Return ResourceManager.GetString("CanaliCalcolati", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CartellaPresente() As String
        Get
            Return ResourceManager.GetString("CartellaPresente", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CodesysExport() As String
        Get
            Return ResourceManager.GetString("CodesysExport", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CodesysImport() As String
        Get
            Return ResourceManager.GetString("CodesysImport", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Configurazione() As String
        Get
            Return ResourceManager.GetString("Configurazione", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ConfNuova() As String
        Get
            Return ResourceManager.GetString("ConfNuova", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ConfVecchia() As String
        Get
            Return ResourceManager.GetString("ConfVecchia", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Corrente() As String
        Get
            Return ResourceManager.GetString("Corrente", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property CreazioneCartella() As String
        Get
            Return ResourceManager.GetString("CreazioneCartella", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ctlGruppoVarLogCancellareVariabile() As String
        Get
            Return ResourceManager.GetString("ctlGruppoVarLogCancellareVariabile", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DataRecorder() As String
        Get
            Return ResourceManager.GetString("DataRecorder", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Decrementa() As String
        Get
            Return ResourceManager.GetString("Decrementa", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DettagliModuli() As String
        Get
            Return ResourceManager.GetString("DettagliModuli", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property DettagliTWS() As String
        Get
            Return ResourceManager.GetString("DettagliTWS", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Disabilitato() As String
        Get
            Return ResourceManager.GetString("Disabilitato", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property EliminaFile() As String
        Get
            Return ResourceManager.GetString("EliminaFile", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property EliminazioneFile() As String
        Get
            Return ResourceManager.GetString("EliminazioneFile", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ErrLeggiRegistri() As String
        Get
            Return ResourceManager.GetString("ErrLeggiRegistri", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ErrModuloDiverso() As String
        Get
            Return ResourceManager.GetString("ErrModuloDiverso", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ErrModuloUser() As String
        Get
            Return ResourceManager.GetString("ErrModuloUser", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ErrorComandiSMS() As String
        Get
            Return ResourceManager.GetString("ErrorComandiSMS", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ErroreConfigurazione() As String
        Get
            Return ResourceManager.GetString("ErroreConfigurazione", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ErroreScala() As String
        Get
            Return ResourceManager.GetString("ErroreScala", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ErrorMTYPE() As String
        Get
            Return ResourceManager.GetString("ErrorMTYPE", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property EseguitoAggiornamento() As String
        Get
            Return ResourceManager.GetString("EseguitoAggiornamento", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property EseguitoAggiornamentoCI() As String
        Get
            Return ResourceManager.GetString("EseguitoAggiornamentoCI", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property EventiAzioni() As String
        Get
            Return ResourceManager.GetString("EventiAzioni", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property FTPAttivo() As String
        Get
            Return ResourceManager.GetString("FTPAttivo", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property InCompressione() As String
        Get
            Return ResourceManager.GetString("InCompressione", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Incrementa() As String
        Get
            Return ResourceManager.GetString("Incrementa", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property InDecompressione() As String
        Get
            Return ResourceManager.GetString("InDecompressione", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IndirizzoPresente() As String
        Get
            Return ResourceManager.GetString("IndirizzoPresente", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IndirizzoPresenteTM() As String
        Get
            Return ResourceManager.GetString("IndirizzoPresenteTM", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property InserireNomeUtente() As String
        Get
            Return ResourceManager.GetString("InserireNomeUtente", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property InviaExceptionNonOK() As String
        Get
            Return ResourceManager.GetString("InviaExceptionNonOK", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property InviaExceptionOK() As String
        Get
            Return ResourceManager.GetString("InviaExceptionOK", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IO() As String
        Get
            Return ResourceManager.GetString("IO", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property LaCartella() As String
        Get
            Return ResourceManager.GetString("LaCartella", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property LetturaDataOra() As String
        Get
            Return ResourceManager.GetString("LetturaDataOra", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property LetturaFile() As String
        Get
            Return ResourceManager.GetString("LetturaFile", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property LicenzaCorporate() As String
        Get
            Return ResourceManager.GetString("LicenzaCorporate", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property LicenzaSingola() As String
        Get
            Return ResourceManager.GetString("LicenzaSingola", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MessaggioRiavvio() As String
        Get
            Return ResourceManager.GetString("MessaggioRiavvio", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ModificaDataOra() As String
        Get
            Return ResourceManager.GetString("ModificaDataOra", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MsgErrCmd() As String
        Get
            Return ResourceManager.GetString("MsgErrCmd", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MsgErrTel() As String
        Get
            Return ResourceManager.GetString("MsgErrTel", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property MsgErrVar() As String
        Get
            Return ResourceManager.GetString("MsgErrVar", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Multipla() As String
        Get
            Return ResourceManager.GetString("Multipla", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NonEVuota() As String
        Get
            Return ResourceManager.GetString("NonEVuota", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NuovaCartella() As String
        Get
            Return ResourceManager.GetString("NuovaCartella", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Passa_a_DR() As String
        Get
            Return ResourceManager.GetString("Passa_a_DR", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property PercorsoApplicazione() As String
        Get
            Return ResourceManager.GetString("PercorsoApplicazione", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property PortaNonCorretta() As String
        Get
            Return ResourceManager.GetString("PortaNonCorretta", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property PrelevamentoFile() As String
        Get
            Return ResourceManager.GetString("PrelevamentoFile", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ProgettoPresente() As String
        Get
            Return ResourceManager.GetString("ProgettoPresente", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property RegistrazioneError() As String
        Get
            Return ResourceManager.GetString("RegistrazioneError", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property RegistrazioneError3() As String
        Get
            Return ResourceManager.GetString("RegistrazioneError3", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property RicaricaProgetto() As String
        Get
            Return ResourceManager.GetString("RicaricaProgetto", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property RicercaModulo() As String
        Get
            Return ResourceManager.GetString("RicercaModulo", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SalvaParametri() As String
        Get
            Return ResourceManager.GetString("SalvaParametri", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SalvaValModificati() As String
        Get
            Return ResourceManager.GetString("SalvaValModificati", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SaveUtentiPPP() As String
        Get
            Return ResourceManager.GetString("SaveUtentiPPP", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SaveVariabile() As String
        Get
            Return ResourceManager.GetString("SaveVariabile", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ScaricamentoFile() As String
        Get
            Return ResourceManager.GetString("ScaricamentoFile", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ScritturaRegistro() As String
        Get
            Return ResourceManager.GetString("ScritturaRegistro", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SeiSicuro() As String
        Get
            Return ResourceManager.GetString("SeiSicuro", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Selezionare1File() As String
        Get
            Return ResourceManager.GetString("Selezionare1File", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Singola() As String
        Get
            Return ResourceManager.GetString("Singola", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property strDemoMode() As String
        Get
            Return ResourceManager.GetString("strDemoMode", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property StrLic() As String
        Get
            Return ResourceManager.GetString("StrLic", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Tensione() As String
        Get
            Return ResourceManager.GetString("Tensione", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TentativoLettura() As String
        Get
            Return ResourceManager.GetString("TentativoLettura", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TentativoModifica() As String
        Get
            Return ResourceManager.GetString("TentativoModifica", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TimeoutNonCorretto() As String
        Get
            Return ResourceManager.GetString("TimeoutNonCorretto", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TitoloSFB() As String
        Get
            Return ResourceManager.GetString("TitoloSFB", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property Trova() As String
        Get
            Return ResourceManager.GetString("Trova", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property TWSProjectsFolder() As String
        Get
            Return ResourceManager.GetString("TWSProjectsFolder", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UdM() As String
        Get
            Return ResourceManager.GetString("UdM", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UpdateCheck() As String
        Get
            Return ResourceManager.GetString("UpdateCheck", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UpdateError() As String
        Get
            Return ResourceManager.GetString("UpdateError", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UpdateNewVersion() As String
        Get
            Return ResourceManager.GetString("UpdateNewVersion", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UpdateNoNewVersion() As String
        Get
            Return ResourceManager.GetString("UpdateNoNewVersion", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UserModuleAdd() As String
        Get
            Return ResourceManager.GetString("UserModuleAdd", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property UserModulePresent() As String
        Get
            Return ResourceManager.GetString("UserModulePresent", _resourceCulture)
        End Get
    End Property


    Public Shared Function ConfNuovaFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Return String.Format(_resourceCulture, ConfNuova, arg0, arg1)
    End Function

    Public Shared Function ConfVecchiaFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Return String.Format(_resourceCulture, ConfVecchia, arg0, arg1)
    End Function

    Public Shared Function DettagliTWSFormat(ByVal arg0 As Object) As String
        Return String.Format(_resourceCulture, DettagliTWS, arg0)
    End Function

    Public Shared Function ErrModuloDiversoFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object) As String
        Return String.Format(_resourceCulture, ErrModuloDiverso, arg0, arg1, arg2)
    End Function

    Public Shared Function ErrModuloUserFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Return String.Format(_resourceCulture, ErrModuloUser, arg0, arg1)
    End Function

    Public Shared Function ErrorComandiSMSFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
        Return String.Format(_resourceCulture, ErrorComandiSMS, arg0, arg1)
    End Function

    Public Shared Function ErrorMTYPEFormat(ByVal arg0 As Object) As String
        Return String.Format(_resourceCulture, ErrorMTYPE, arg0)
    End Function

    Public Shared Function IndirizzoPresenteFormat(ByVal arg0 As Object) As String
        Return String.Format(_resourceCulture, IndirizzoPresente, arg0)
    End Function

    Public Shared Function MessaggioRiavvioFormat(ByVal arg0 As Object) As String
        Return String.Format(_resourceCulture, MessaggioRiavvio, arg0)
    End Function

    Public Shared Function RicercaModuloFormat(ByVal arg0 As Object) As String
        Return String.Format(_resourceCulture, RicercaModulo, arg0)
    End Function

    Public Shared Function StrLicFormat(ByVal arg0 As Object) As String
        Return String.Format(_resourceCulture, StrLic, arg0)
    End Function

    Public Shared Function TitoloSFBFormat(ByVal arg0 As Object) As String
        Return String.Format(_resourceCulture, TitoloSFB, arg0)
    End Function

    Public Shared Function UserModuleAddFormat(ByVal arg0 As Object) As String
        Return String.Format(_resourceCulture, UserModuleAdd, arg0)
    End Function

    Public Shared Function UserModulePresentFormat(ByVal arg0 As Object) As String
        Return String.Format(_resourceCulture, UserModulePresent, arg0)
    End Function

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;Alto&quot;.
    '''</summary>
    Public Shared ReadOnly Property Alto() As String
        Get
            Return ResourceManager.GetString("Alto", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;Analogica&quot;.
    '''</summary>
    Public Shared ReadOnly Property Analogica() As String
        Get
            Return ResourceManager.GetString("Analogica", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;Avanzato&quot;.
    '''</summary>
    Public Shared ReadOnly Property Avanzato() As String
        Get
            Return ResourceManager.GetString("Avanzato", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;Basso&quot;.
    '''</summary>
    Public Shared ReadOnly Property Basso() As String
        Get
            Return ResourceManager.GetString("Basso", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;CartellaDeiProgetti&quot;.
    '''</summary>
    Public Shared ReadOnly Property CartellaDeiProgetti() As String
        Get
            Return ResourceManager.GetString("CartellaDeiProgetti", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;ConfTroppoVecchia&quot;.
    '''</summary>
    Public Shared ReadOnly Property ConfTroppoVecchia() As String
        Get
            Return ResourceManager.GetString("ConfTroppoVecchia", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;CreazioneArchivio&quot;.
    '''</summary>
    Public Shared ReadOnly Property CreazioneArchivio() As String
        Get
            Return ResourceManager.GetString("CreazioneArchivio", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;DataBlockIndex&quot;.
    '''</summary>
    Public Shared ReadOnly Property DataBlockIndex() As String
        Get
            Return ResourceManager.GetString("DataBlockIndex", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;Digitale&quot;.
    '''</summary>
    Public Shared ReadOnly Property Digitale() As String
        Get
            Return ResourceManager.GetString("Digitale", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;Dimensione&quot;.
    '''</summary>
    Public Shared ReadOnly Property Dimensione() As String
        Get
            Return ResourceManager.GetString("Dimensione", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;ImportErrorCSV&quot;.
    '''</summary>
    Public Shared ReadOnly Property ImportErrorCSV() As String
        Get
            Return ResourceManager.GetString("ImportErrorCSV", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;IndirizzoIP&quot;.
    '''</summary>
    Public Shared ReadOnly Property IndirizzoIP() As String
        Get
            Return ResourceManager.GetString("IndirizzoIP", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;ScanFrequency&quot;.
    '''</summary>
    Public Shared ReadOnly Property ScanFrequency() As String
        Get
            Return ResourceManager.GetString("ScanFrequency", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;StratonEmptyProjectCopied&quot;.
    '''</summary>
    Public Shared ReadOnly Property StratonEmptyProjectCopied() As String
        Get
            Return ResourceManager.GetString("StratonEmptyProjectCopied", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;StratonIpAddressUpdated&quot;.
    '''</summary>
    Public Shared ReadOnly Property StratonIpAddressUpdated() As String
        Get
            Return ResourceManager.GetString("StratonIpAddressUpdated", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;StratonProjectBackup&quot;.
    '''</summary>
    Public Shared ReadOnly Property StratonProjectBackup() As String
        Get
            Return ResourceManager.GetString("StratonProjectBackup", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;StratonProjectBuilded&quot;.
    '''</summary>
    Public Shared ReadOnly Property StratonProjectBuilded() As String
        Get
            Return ResourceManager.GetString("StratonProjectBuilded", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;StratonProjectDeleted&quot;.
    '''</summary>
    Public Shared ReadOnly Property StratonProjectDeleted() As String
        Get
            Return ResourceManager.GetString("StratonProjectDeleted", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;StratonProjectExported&quot;.
    '''</summary>
    Public Shared ReadOnly Property StratonProjectExported() As String
        Get
            Return ResourceManager.GetString("StratonProjectExported", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;StratonProjectNoBuilded&quot;.
    '''</summary>
    Public Shared ReadOnly Property StratonProjectNoBuilded() As String
        Get
            Return ResourceManager.GetString("StratonProjectNoBuilded", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;StratonProjectUTF8BeginConversion&quot;.
    '''</summary>
    Public Shared ReadOnly Property StratonProjectUTF8BeginConversion() As String
        Get
            Return ResourceManager.GetString("StratonProjectUTF8BeginConversion", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;StratonProjectUTF8Converted&quot;.
    '''</summary>
    Public Shared ReadOnly Property StratonProjectUTF8Converted() As String
        Get
            Return ResourceManager.GetString("StratonProjectUTF8Converted", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;StratonSharedMemoryAlert&quot;.
    '''</summary>
    Public Shared ReadOnly Property StratonSharedMemoryAlert() As String
        Get
            Return ResourceManager.GetString("StratonSharedMemoryAlert", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;StratonVarComplesse&quot;.
    '''</summary>
    Public Shared ReadOnly Property StratonVarComplesse() As String
        Get
            Return ResourceManager.GetString("StratonVarComplesse", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;StratonXMLimported&quot;.
    '''</summary>
    Public Shared ReadOnly Property StratonXMLimported() As String
        Get
            Return ResourceManager.GetString("StratonXMLimported", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;StratonXMLupdated&quot;.
    '''</summary>
    Public Shared ReadOnly Property StratonXMLupdated() As String
        Get
            Return ResourceManager.GetString("StratonXMLupdated", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;TelecontrolloTooManyVarsGlobal&quot;.
    '''</summary>
    Public Shared ReadOnly Property TelecontrolloTooManyVarsGlobal() As String
        Get
            Return ResourceManager.GetString("TelecontrolloTooManyVarsGlobal", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;VariabiliDuplicate&quot;.
    '''</summary>
    Public Shared ReadOnly Property VariabiliDuplicate() As String
        Get
            Return ResourceManager.GetString("VariabiliDuplicate", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;VaribiliCalcolate&quot;.
    '''</summary>
    Public Shared ReadOnly Property VaribiliCalcolate() As String
        Get
            Return ResourceManager.GetString("VaribiliCalcolate", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;cmCancella&quot;.
    '''</summary>
    Public Shared ReadOnly Property cmCancella() As String
        Get
            Return ResourceManager.GetString("cmCancella", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;cmEsporta&quot;.
    '''</summary>
    Public Shared ReadOnly Property cmEsporta() As String
        Get
            Return ResourceManager.GetString("cmEsporta", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;cmImporta&quot;.
    '''</summary>
    Public Shared ReadOnly Property cmImporta() As String
        Get
            Return ResourceManager.GetString("cmImporta", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;BadConfigZip&quot;.
    '''</summary>
    Public Shared ReadOnly Property BadConfigZip() As String
        Get
            Return ResourceManager.GetString("BadConfigZip", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;BadConfigurationRevision&quot;.
    '''</summary>
    Public Shared ReadOnly Property BadConfigurationRevision() As String
        Get
            Return ResourceManager.GetString("BadConfigurationRevision", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;Campo&quot;.
    '''</summary>
    Public Shared ReadOnly Property Campo() As String
        Get
            Return ResourceManager.GetString("Campo", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;CreazioneArchivioOK&quot;.
    '''</summary>
    Public Shared ReadOnly Property CreazioneArchivioOK() As String
        Get
            Return ResourceManager.GetString("CreazioneArchivioOK", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;ImpossibileLeggereConfigurazione&quot;.
    '''</summary>
    Public Shared ReadOnly Property ImpossibileLeggereConfigurazione() As String
        Get
            Return ResourceManager.GetString("ImpossibileLeggereConfigurazione", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;InvioAnnullato&quot;.
    '''</summary>
    Public Shared ReadOnly Property InvioAnnullato() As String
        Get
            Return ResourceManager.GetString("InvioAnnullato", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;OldLinuxVer&quot;.
    '''</summary>
    Public Shared ReadOnly Property OldLinuxVer() As String
        Get
            Return ResourceManager.GetString("OldLinuxVer", _resourceCulture)
        End Get
    End Property

    '''<summary>
    '''  Cerca una stringa localizzata simile a &quot;Riga&quot;.
    '''</summary>
    Public Shared ReadOnly Property Riga() As String
        Get
            Return ResourceManager.GetString("Riga", _resourceCulture)
        End Get
    End Property

    Public Class ResourceNames

        Public Const Abilitato As String = "Abilitato"

        Public Const AllarmiDR As String = "AllarmiDR"

        Public Const Annullamento As String = "Annullamento"

        Public Const AperturaAnnullata As String = "AperturaAnnullata"

        Public Const AttivazioneFTP As String = "AttivazioneFTP"

        Public Const BadCartellaProgetti As String = "BadCartellaProgetti"

        Public Const CambioDirectory As String = "CambioDirectory"

        Public Const Canali As String = "Canali"

        Public Const CanaliCalcolati As String = "CanaliCalcolati"

        Public Const CartellaPresente As String = "CartellaPresente"

        Public Const CodesysExport As String = "CodesysExport"

        Public Const CodesysImport As String = "CodesysImport"

        Public Const Configurazione As String = "Configurazione"

        Public Const ConfNuova As String = "ConfNuova"

        Public Const ConfVecchia As String = "ConfVecchia"

        Public Const Corrente As String = "Corrente"

        Public Const CreazioneCartella As String = "CreazioneCartella"

        Public Const ctlGruppoVarLogCancellareVariabile As String = "ctlGruppoVarLogCancellareVariabile"

        Public Const DataRecorder As String = "DataRecorder"

        Public Const Decrementa As String = "Decrementa"

        Public Const DettagliModuli As String = "DettagliModuli"

        Public Const DettagliTWS As String = "DettagliTWS"

        Public Const Disabilitato As String = "Disabilitato"

        Public Const EliminaFile As String = "EliminaFile"

        Public Const EliminazioneFile As String = "EliminazioneFile"

        Public Const ErrLeggiRegistri As String = "ErrLeggiRegistri"

        Public Const ErrModuloDiverso As String = "ErrModuloDiverso"

        Public Const ErrModuloUser As String = "ErrModuloUser"

        Public Const ErrorComandiSMS As String = "ErrorComandiSMS"

        Public Const ErroreConfigurazione As String = "ErroreConfigurazione"

        Public Const ErroreScala As String = "ErroreScala"

        Public Const ErrorMTYPE As String = "ErrorMTYPE"

        Public Const EseguitoAggiornamento As String = "EseguitoAggiornamento"

        Public Const EseguitoAggiornamentoCI As String = "EseguitoAggiornamentoCI"

        Public Const EventiAzioni As String = "EventiAzioni"

        Public Const FTPAttivo As String = "FTPAttivo"

        Public Const InCompressione As String = "InCompressione"

        Public Const Incrementa As String = "Incrementa"

        Public Const InDecompressione As String = "InDecompressione"

        Public Const IndirizzoPresente As String = "IndirizzoPresente"

        Public Const IndirizzoPresenteTM As String = "IndirizzoPresenteTM"

        Public Const InserireNomeUtente As String = "InserireNomeUtente"

        Public Const InviaExceptionNonOK As String = "InviaExceptionNonOK"

        Public Const InviaExceptionOK As String = "InviaExceptionOK"

        Public Const IO As String = "IO"

        Public Const LaCartella As String = "LaCartella"

        Public Const LetturaDataOra As String = "LetturaDataOra"

        Public Const LetturaFile As String = "LetturaFile"

        Public Const LicenzaCorporate As String = "LicenzaCorporate"

        Public Const LicenzaSingola As String = "LicenzaSingola"

        Public Const MessaggioRiavvio As String = "MessaggioRiavvio"

        Public Const ModificaDataOra As String = "ModificaDataOra"

        Public Const MsgErrCmd As String = "MsgErrCmd"

        Public Const MsgErrTel As String = "MsgErrTel"

        Public Const MsgErrVar As String = "MsgErrVar"

        Public Const Multipla As String = "Multipla"

        Public Const NonEVuota As String = "NonEVuota"

        Public Const NuovaCartella As String = "NuovaCartella"

        Public Const Passa_a_DR As String = "Passa_a_DR"

        Public Const PercorsoApplicazione As String = "PercorsoApplicazione"

        Public Const PortaNonCorretta As String = "PortaNonCorretta"

        Public Const PrelevamentoFile As String = "PrelevamentoFile"

        Public Const ProgettoPresente As String = "ProgettoPresente"

        Public Const RegistrazioneError As String = "RegistrazioneError"

        Public Const RegistrazioneError3 As String = "RegistrazioneError3"

        Public Const RicaricaProgetto As String = "RicaricaProgetto"

        Public Const RicercaModulo As String = "RicercaModulo"

        Public Const SalvaParametri As String = "SalvaParametri"

        Public Const SalvaValModificati As String = "SalvaValModificati"

        Public Const SaveUtentiPPP As String = "SaveUtentiPPP"

        Public Const SaveVariabile As String = "SaveVariabile"

        Public Const ScaricamentoFile As String = "ScaricamentoFile"

        Public Const ScritturaRegistro As String = "ScritturaRegistro"

        Public Const SeiSicuro As String = "SeiSicuro"

        Public Const Selezionare1File As String = "Selezionare1File"

        Public Const Singola As String = "Singola"

        Public Const strDemoMode As String = "strDemoMode"

        Public Const StrLic As String = "StrLic"

        Public Const Tensione As String = "Tensione"

        Public Const TentativoLettura As String = "TentativoLettura"

        Public Const TentativoModifica As String = "TentativoModifica"

        Public Const TimeoutNonCorretto As String = "TimeoutNonCorretto"

        Public Const TitoloSFB As String = "TitoloSFB"

        Public Const Trova As String = "Trova"

        Public Const TWSProjectsFolder As String = "TWSProjectsFolder"

        Public Const UdM As String = "UdM"

        Public Const UpdateCheck As String = "UpdateCheck"

        Public Const UpdateError As String = "UpdateError"

        Public Const UpdateNewVersion As String = "UpdateNewVersion"

        Public Const UpdateNoNewVersion As String = "UpdateNoNewVersion"

        Public Const UserModuleAdd As String = "UserModuleAdd"

        Public Const UserModulePresent As String = "UserModulePresent"

        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode"), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
        End Sub

    End Class
End Class
End Namespace

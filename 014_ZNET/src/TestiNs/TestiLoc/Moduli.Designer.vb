#If CONFIG = "Debug" Then
Option Strict Off
#Else
Option Strict On
#End If
Option Explicit On

Namespace TestiNs.TestiLoc
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.7.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)> _
    Public Class Moduli
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo
        
        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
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
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    SyncLock (InternalSyncObject)
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("ZNET.Moduli", GetType(Moduli).Assembly))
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
        
        Public Shared ReadOnly Property AttivazioneSicurezza() As String
            Get
                Return ResourceManager.GetString("AttivazioneSicurezza", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AutoazzeramentoTot() As String
            Get
                Return ResourceManager.GetString("AutoazzeramentoTot", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Automatico() As String
            Get
                Return ResourceManager.GetString("Automatico", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AzioneInversa() As String
            Get
                Return ResourceManager.GetString("AzioneInversa", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property BurnOutPos() As String
            Get
                Return ResourceManager.GetString("BurnOutPos", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Caricamento() As String
            Get
                Return ResourceManager.GetString("Caricamento", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Coefficienti() As String
            Get
                Return ResourceManager.GetString("Coefficienti", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ConteggioIndietro() As String
            Get
                Return ResourceManager.GetString("ConteggioIndietro", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Eccitata() As String
            Get
                Return ResourceManager.GetString("Eccitata", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ErrNumeroCanale() As String
            Get
                Return ResourceManager.GetString("ErrNumeroCanale", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ErrTipoModuloNonTrovato() As String
            Get
                Return ResourceManager.GetString("ErrTipoModuloNonTrovato", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property EstrazioneRadice() As String
            Get
                Return ResourceManager.GetString("EstrazioneRadice", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FiltroIngresso() As String
            Get
                Return ResourceManager.GetString("FiltroIngresso", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FiltroIngressoCanale() As String
            Get
                Return ResourceManager.GetString("FiltroIngressoCanale", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FLTVALUE() As String
            Get
                Return ResourceManager.GetString("FLTVALUE", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FondoScala() As String
            Get
                Return ResourceManager.GetString("FondoScala", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FondoScalaCanale() As String
            Get
                Return ResourceManager.GetString("FondoScalaCanale", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FondoScalaUtente() As String
            Get
                Return ResourceManager.GetString("FondoScalaUtente", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FSM() As String
            Get
                Return ResourceManager.GetString("FSM", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FST() As String
            Get
                Return ResourceManager.GetString("FST", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Guadagno() As String
            Get
                Return ResourceManager.GetString("Guadagno", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ImpostazioniPID() As String
            Get
                Return ResourceManager.GetString("ImpostazioniPID", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property IngressiNegati() As String
            Get
                Return ResourceManager.GetString("IngressiNegati", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property IngressoMisura() As String
            Get
                Return ResourceManager.GetString("IngressoMisura", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property InizioScala() As String
            Get
                Return ResourceManager.GetString("InizioScala", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property InizioScalaCanale() As String
            Get
                Return ResourceManager.GetString("InizioScalaCanale", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property InizioScalaUtente() As String
            Get
                Return ResourceManager.GetString("InizioScalaUtente", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ISM() As String
            Get
                Return ResourceManager.GetString("ISM", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property IST() As String
            Get
                Return ResourceManager.GetString("IST", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property LedAnomaliaTensioneBassa() As String
            Get
                Return ResourceManager.GetString("LedAnomaliaTensioneBassa", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property LetturaVeloceIngresso5() As String
            Get
                Return ResourceManager.GetString("LetturaVeloceIngresso5", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Massimo() As String
            Get
                Return ResourceManager.GetString("Massimo", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Minimo() As String
            Get
                Return ResourceManager.GetString("Minimo", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ModoLed() As String
            Get
                Return ResourceManager.GetString("ModoLed", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Nessuna() As String
            Get
                Return ResourceManager.GetString("Nessuna", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property NonEccitata() As String
            Get
                Return ResourceManager.GetString("NonEccitata", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property OPZIONI() As String
            Get
                Return ResourceManager.GetString("OPZIONI", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Percentuale() As String
            Get
                Return ResourceManager.GetString("Percentuale", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PT1004Fili() As String
            Get
                Return ResourceManager.GetString("PT1004Fili", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RangePt100Canale() As String
            Get
                Return ResourceManager.GetString("RangePt100Canale", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ResetTimeoutScritture() As String
            Get
                Return ResourceManager.GetString("ResetTimeoutScritture", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RipristinoRegistri() As String
            Get
                Return ResourceManager.GetString("RipristinoRegistri", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RitardoCortocircuito() As String
            Get
                Return ResourceManager.GetString("RitardoCortocircuito", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RitardoRisposta() As String
            Get
                Return ResourceManager.GetString("RitardoRisposta", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RitardoRispostaCar() As String
            Get
                Return ResourceManager.GetString("RitardoRispostaCar", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property S311_ErrDisplay() As String
            Get
                Return ResourceManager.GetString("S311_ErrDisplay", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Scaricamento() As String
            Get
                Return ResourceManager.GetString("Scaricamento", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SensoreBruciatoCanale() As String
            Get
                Return ResourceManager.GetString("SensoreBruciatoCanale", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property StatoSicurezza() As String
            Get
                Return ResourceManager.GetString("StatoSicurezza", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property StatoSicurezzaUscita() As String
            Get
                Return ResourceManager.GetString("StatoSicurezzaUscita", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Temperatura() As String
            Get
                Return ResourceManager.GetString("Temperatura", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TempoDerivativo() As String
            Get
                Return ResourceManager.GetString("TempoDerivativo", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TempoFiltro() As String
            Get
                Return ResourceManager.GetString("TempoFiltro", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TempoIntegrale() As String
            Get
                Return ResourceManager.GetString("TempoIntegrale", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TimerReset() As String
            Get
                Return ResourceManager.GetString("TimerReset", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TipoIngresso() As String
            Get
                Return ResourceManager.GetString("TipoIngresso", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TipoIngressoCanale() As String
            Get
                Return ResourceManager.GetString("TipoIngressoCanale", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TipoMisura() As String
            Get
                Return ResourceManager.GetString("TipoMisura", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TipoSensoreCanale() As String
            Get
                Return ResourceManager.GetString("TipoSensoreCanale", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Tot9e10() As String
            Get
                Return ResourceManager.GetString("Tot9e10", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Uscita() As String
            Get
                Return ResourceManager.GetString("Uscita", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property UsciteNegate() As String
            Get
                Return ResourceManager.GetString("UsciteNegate", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValoreDefault() As String
            Get
                Return ResourceManager.GetString("ValoreDefault", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property VelocitaX2() As String
            Get
                Return ResourceManager.GetString("VelocitaX2", _resourceCulture)
            End Get
        End Property
        
        Public Shared Function ErrTipoModuloNonTrovatoFormat(ByVal arg0 As Object) As String
            Return String.Format(Culture, ErrTipoModuloNonTrovato, arg0)
        End Function
        
        Public Shared Function StatoSicurezzaUscitaFormat(ByVal arg0 As Object) As String
            Return String.Format(Culture, StatoSicurezzaUscita, arg0)
        End Function
        
        Public Class ResourceNames
            
            Public Const AttivazioneSicurezza As String = "AttivazioneSicurezza"
            
            Public Const AutoazzeramentoTot As String = "AutoazzeramentoTot"
            
            Public Const Automatico As String = "Automatico"
            
            Public Const AzioneInversa As String = "AzioneInversa"
            
            Public Const BurnOutPos As String = "BurnOutPos"
            
            Public Const Caricamento As String = "Caricamento"
            
            Public Const Coefficienti As String = "Coefficienti"
            
            Public Const ConteggioIndietro As String = "ConteggioIndietro"
            
            Public Const Eccitata As String = "Eccitata"
            
            Public Const ErrNumeroCanale As String = "ErrNumeroCanale"
            
            Public Const ErrTipoModuloNonTrovato As String = "ErrTipoModuloNonTrovato"
            
            Public Const EstrazioneRadice As String = "EstrazioneRadice"
            
            Public Const FiltroIngresso As String = "FiltroIngresso"
            
            Public Const FiltroIngressoCanale As String = "FiltroIngressoCanale"
            
            Public Const FLTVALUE As String = "FLTVALUE"
            
            Public Const FondoScala As String = "FondoScala"
            
            Public Const FondoScalaCanale As String = "FondoScalaCanale"
            
            Public Const FondoScalaUtente As String = "FondoScalaUtente"
            
            Public Const FSM As String = "FSM"
            
            Public Const FST As String = "FST"
            
            Public Const Guadagno As String = "Guadagno"
            
            Public Const ImpostazioniPID As String = "ImpostazioniPID"
            
            Public Const IngressiNegati As String = "IngressiNegati"
            
            Public Const IngressoMisura As String = "IngressoMisura"
            
            Public Const InizioScala As String = "InizioScala"
            
            Public Const InizioScalaCanale As String = "InizioScalaCanale"
            
            Public Const InizioScalaUtente As String = "InizioScalaUtente"
            
            Public Const ISM As String = "ISM"
            
            Public Const IST As String = "IST"
            
            Public Const LedAnomaliaTensioneBassa As String = "LedAnomaliaTensioneBassa"
            
            Public Const LetturaVeloceIngresso5 As String = "LetturaVeloceIngresso5"
            
            Public Const Massimo As String = "Massimo"
            
            Public Const Minimo As String = "Minimo"
            
            Public Const ModoLed As String = "ModoLed"
            
            Public Const Nessuna As String = "Nessuna"
            
            Public Const NonEccitata As String = "NonEccitata"
            
            Public Const OPZIONI As String = "OPZIONI"
            
            Public Const Percentuale As String = "Percentuale"
            
            Public Const PT1004Fili As String = "PT1004Fili"
            
            Public Const RangePt100Canale As String = "RangePt100Canale"
            
            Public Const ResetTimeoutScritture As String = "ResetTimeoutScritture"
            
            Public Const RipristinoRegistri As String = "RipristinoRegistri"
            
            Public Const RitardoCortocircuito As String = "RitardoCortocircuito"
            
            Public Const RitardoRisposta As String = "RitardoRisposta"
            
            Public Const RitardoRispostaCar As String = "RitardoRispostaCar"
            
            Public Const S311_ErrDisplay As String = "S311_ErrDisplay"
            
            Public Const Scaricamento As String = "Scaricamento"
            
            Public Const SensoreBruciatoCanale As String = "SensoreBruciatoCanale"
            
            Public Const StatoSicurezza As String = "StatoSicurezza"
            
            Public Const StatoSicurezzaUscita As String = "StatoSicurezzaUscita"
            
            Public Const Temperatura As String = "Temperatura"
            
            Public Const TempoDerivativo As String = "TempoDerivativo"
            
            Public Const TempoFiltro As String = "TempoFiltro"
            
            Public Const TempoIntegrale As String = "TempoIntegrale"
            
            Public Const TimerReset As String = "TimerReset"
            
            Public Const TipoIngresso As String = "TipoIngresso"
            
            Public Const TipoIngressoCanale As String = "TipoIngressoCanale"
            
            Public Const TipoMisura As String = "TipoMisura"
            
            Public Const TipoSensoreCanale As String = "TipoSensoreCanale"
            
            Public Const Tot9e10 As String = "Tot9e10"
            
            Public Const Uscita As String = "Uscita"
            
            Public Const UsciteNegate As String = "UsciteNegate"
            
            Public Const ValoreDefault As String = "ValoreDefault"
            
            Public Const VelocitaX2 As String = "VelocitaX2"
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace

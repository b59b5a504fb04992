Namespace TestiNs.TestiLoc
    
    '''<summary>
    '''  Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class Moduli
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.Moduli", GetType(Moduli).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
        '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Attivazione sicurezza.
        '''</summary>
        Public Shared ReadOnly Property AttivazioneSicurezza() As String
            Get
                Return ResourceManager.GetString("AttivazioneSicurezza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Autoazzeramento totalizzatore.
        '''</summary>
        Public Shared ReadOnly Property AutoazzeramentoTot() As String
            Get
                Return ResourceManager.GetString("AutoazzeramentoTot", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Automatico.
        '''</summary>
        Public Shared ReadOnly Property Automatico() As String
            Get
                Return ResourceManager.GetString("Automatico", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Avanti.
        '''</summary>
        Public Shared ReadOnly Property Avanti() As String
            Get
                Return ResourceManager.GetString("Avanti", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Azione inversa.
        '''</summary>
        Public Shared ReadOnly Property AzioneInversa() As String
            Get
                Return ResourceManager.GetString("AzioneInversa", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a BURN OUT: %N1.
        '''</summary>
        Public Shared ReadOnly Property BurnOutPos() As String
            Get
                Return ResourceManager.GetString("BurnOutPos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Caricamento.
        '''</summary>
        Public Shared ReadOnly Property Caricamento() As String
            Get
                Return ResourceManager.GetString("Caricamento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Coefficienti.
        '''</summary>
        Public Shared ReadOnly Property Coefficienti() As String
            Get
                Return ResourceManager.GetString("Coefficienti", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Conteggio all&apos;indietro.
        '''</summary>
        Public Shared ReadOnly Property ConteggioIndietro() As String
            Get
                Return ResourceManager.GetString("ConteggioIndietro", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Eccitata.
        '''</summary>
        Public Shared ReadOnly Property Eccitata() As String
            Get
                Return ResourceManager.GetString("Eccitata", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Numero canale non consentito per il tipo modulo.
        '''</summary>
        Public Shared ReadOnly Property ErrNumeroCanale() As String
            Get
                Return ResourceManager.GetString("ErrNumeroCanale", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Tipo modulo non trovato.
        '''</summary>
        Public Shared ReadOnly Property ErrTipoModuloNonTrovato() As String
            Get
                Return ResourceManager.GetString("ErrTipoModuloNonTrovato", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Estrazione radice.
        '''</summary>
        Public Shared ReadOnly Property EstrazioneRadice() As String
            Get
                Return ResourceManager.GetString("EstrazioneRadice", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Filtro disabilitato.
        '''</summary>
        Public Shared ReadOnly Property FiltroDisabilitato() As String
            Get
                Return ResourceManager.GetString("FiltroDisabilitato", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Filtro ingresso.
        '''</summary>
        Public Shared ReadOnly Property FiltroIngresso() As String
            Get
                Return ResourceManager.GetString("FiltroIngresso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Filtro ingresso (Canale).
        '''</summary>
        Public Shared ReadOnly Property FiltroIngressoCanale() As String
            Get
                Return ResourceManager.GetString("FiltroIngressoCanale", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a FLT value.
        '''</summary>
        Public Shared ReadOnly Property FLTVALUE() As String
            Get
                Return ResourceManager.GetString("FLTVALUE", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Fondo scala.
        '''</summary>
        Public Shared ReadOnly Property FondoScala() As String
            Get
                Return ResourceManager.GetString("FondoScala", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Fondo scala (Canale).
        '''</summary>
        Public Shared ReadOnly Property FondoScalaCanale() As String
            Get
                Return ResourceManager.GetString("FondoScalaCanale", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Fondo scala (Utente).
        '''</summary>
        Public Shared ReadOnly Property FondoScalaUtente() As String
            Get
                Return ResourceManager.GetString("FondoScalaUtente", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Formato e-mail.
        '''</summary>
        Public Shared ReadOnly Property FormatoEmail() As String
            Get
                Return ResourceManager.GetString("FormatoEmail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Formato numero telefonico.
        '''</summary>
        Public Shared ReadOnly Property FormatoNumTel() As String
            Get
                Return ResourceManager.GetString("FormatoNumTel", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a FSM.
        '''</summary>
        Public Shared ReadOnly Property FSM() As String
            Get
                Return ResourceManager.GetString("FSM", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a FST.
        '''</summary>
        Public Shared ReadOnly Property FST() As String
            Get
                Return ResourceManager.GetString("FST", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Guadagno.
        '''</summary>
        Public Shared ReadOnly Property Guadagno() As String
            Get
                Return ResourceManager.GetString("Guadagno", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Impostazioni PID.
        '''</summary>
        Public Shared ReadOnly Property ImpostazioniPID() As String
            Get
                Return ResourceManager.GetString("ImpostazioniPID", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Indietro.
        '''</summary>
        Public Shared ReadOnly Property Indietro() As String
            Get
                Return ResourceManager.GetString("Indietro", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Ingressi negati.
        '''</summary>
        Public Shared ReadOnly Property IngressiNegati() As String
            Get
                Return ResourceManager.GetString("IngressiNegati", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Ingresso misura.
        '''</summary>
        Public Shared ReadOnly Property IngressoMisura() As String
            Get
                Return ResourceManager.GetString("IngressoMisura", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Inizio scala.
        '''</summary>
        Public Shared ReadOnly Property InizioScala() As String
            Get
                Return ResourceManager.GetString("InizioScala", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Inizio scala (Canale).
        '''</summary>
        Public Shared ReadOnly Property InizioScalaCanale() As String
            Get
                Return ResourceManager.GetString("InizioScalaCanale", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Inizio scala (Utente).
        '''</summary>
        Public Shared ReadOnly Property InizioScalaUtente() As String
            Get
                Return ResourceManager.GetString("InizioScalaUtente", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a ISM.
        '''</summary>
        Public Shared ReadOnly Property ISM() As String
            Get
                Return ResourceManager.GetString("ISM", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a IST.
        '''</summary>
        Public Shared ReadOnly Property IST() As String
            Get
                Return ResourceManager.GetString("IST", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Anomalia tensione bassa.
        '''</summary>
        Public Shared ReadOnly Property LedAnomaliaTensioneBassa() As String
            Get
                Return ResourceManager.GetString("LedAnomaliaTensioneBassa", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Lettura veloce ingresso 5.
        '''</summary>
        Public Shared ReadOnly Property LetturaVeloceIngresso5() As String
            Get
                Return ResourceManager.GetString("LetturaVeloceIngresso5", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Manuale.
        '''</summary>
        Public Shared ReadOnly Property Manuale() As String
            Get
                Return ResourceManager.GetString("Manuale", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Massimo.
        '''</summary>
        Public Shared ReadOnly Property Massimo() As String
            Get
                Return ResourceManager.GetString("Massimo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Minimo.
        '''</summary>
        Public Shared ReadOnly Property Minimo() As String
            Get
                Return ResourceManager.GetString("Minimo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Modo led.
        '''</summary>
        Public Shared ReadOnly Property ModoLed() As String
            Get
                Return ResourceManager.GetString("ModoLed", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Nessuna.
        '''</summary>
        Public Shared ReadOnly Property Nessuna() As String
            Get
                Return ResourceManager.GetString("Nessuna", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Non eccitata.
        '''</summary>
        Public Shared ReadOnly Property NonEccitata() As String
            Get
                Return ResourceManager.GetString("NonEccitata", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Opzioni.
        '''</summary>
        Public Shared ReadOnly Property OPZIONI() As String
            Get
                Return ResourceManager.GetString("OPZIONI", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Percentuale.
        '''</summary>
        Public Shared ReadOnly Property Percentuale() As String
            Get
                Return ResourceManager.GetString("Percentuale", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a PT100 4 fili.
        '''</summary>
        Public Shared ReadOnly Property PT1004Fili() As String
            Get
                Return ResourceManager.GetString("PT1004Fili", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Range Pt100.
        '''</summary>
        Public Shared ReadOnly Property RangePt100Canale() As String
            Get
                Return ResourceManager.GetString("RangePt100Canale", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Reset timeout scritture.
        '''</summary>
        Public Shared ReadOnly Property ResetTimeoutScritture() As String
            Get
                Return ResourceManager.GetString("ResetTimeoutScritture", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Risoluzione automatica.
        '''</summary>
        Public Shared ReadOnly Property ResolutionAuto() As String
            Get
                Return ResourceManager.GetString("ResolutionAuto", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Ripristino registri.
        '''</summary>
        Public Shared ReadOnly Property RipristinoRegistri() As String
            Get
                Return ResourceManager.GetString("RipristinoRegistri", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Risoluzione impostata.
        '''</summary>
        Public Shared ReadOnly Property RisoluzioneImpostata() As String
            Get
                Return ResourceManager.GetString("RisoluzioneImpostata", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Risoluzione massima 0.1°C / 0.1°F.
        '''</summary>
        Public Shared ReadOnly Property RisoluzioneMassima() As String
            Get
                Return ResourceManager.GetString("RisoluzioneMassima", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Ritardo in cortocircuito.
        '''</summary>
        Public Shared ReadOnly Property RitardoCortocircuito() As String
            Get
                Return ResourceManager.GetString("RitardoCortocircuito", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Ritardo risposta.
        '''</summary>
        Public Shared ReadOnly Property RitardoRisposta() As String
            Get
                Return ResourceManager.GetString("RitardoRisposta", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Ritardo risposta.
        '''</summary>
        Public Shared ReadOnly Property RitardoRispostaCar() As String
            Get
                Return ResourceManager.GetString("RitardoRispostaCar", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a ErrDispaly.
        '''</summary>
        Public Shared ReadOnly Property S311_ErrDisplay() As String
            Get
                Return ResourceManager.GetString("S311_ErrDisplay", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Scaricamento.
        '''</summary>
        Public Shared ReadOnly Property Scaricamento() As String
            Get
                Return ResourceManager.GetString("Scaricamento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Sensore bruciato (Burn out) 0 Volt.
        '''</summary>
        Public Shared ReadOnly Property SensoreBruciatoCanale() As String
            Get
                Return ResourceManager.GetString("SensoreBruciatoCanale", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Statico.
        '''</summary>
        Public Shared ReadOnly Property Statico() As String
            Get
                Return ResourceManager.GetString("Statico", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Stato sicurezza.
        '''</summary>
        Public Shared ReadOnly Property StatoSicurezza() As String
            Get
                Return ResourceManager.GetString("StatoSicurezza", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Stato sicurezza uscita.
        '''</summary>
        Public Shared ReadOnly Property StatoSicurezzaUscita() As String
            Get
                Return ResourceManager.GetString("StatoSicurezzaUscita", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Temperatura.
        '''</summary>
        Public Shared ReadOnly Property Temperatura() As String
            Get
                Return ResourceManager.GetString("Temperatura", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Tempo derivativo.
        '''</summary>
        Public Shared ReadOnly Property TempoDerivativo() As String
            Get
                Return ResourceManager.GetString("TempoDerivativo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Tempo filtro.
        '''</summary>
        Public Shared ReadOnly Property TempoFiltro() As String
            Get
                Return ResourceManager.GetString("TempoFiltro", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Tempo integrale.
        '''</summary>
        Public Shared ReadOnly Property TempoIntegrale() As String
            Get
                Return ResourceManager.GetString("TempoIntegrale", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Timer Reset.
        '''</summary>
        Public Shared ReadOnly Property TimerReset() As String
            Get
                Return ResourceManager.GetString("TimerReset", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Tipo ingresso.
        '''</summary>
        Public Shared ReadOnly Property TipoIngresso() As String
            Get
                Return ResourceManager.GetString("TipoIngresso", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Tipo ingresso (Canale).
        '''</summary>
        Public Shared ReadOnly Property TipoIngressoCanale() As String
            Get
                Return ResourceManager.GetString("TipoIngressoCanale", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Tipo misura.
        '''</summary>
        Public Shared ReadOnly Property TipoMisura() As String
            Get
                Return ResourceManager.GetString("TipoMisura", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Tipo modulo non gestito.
        '''</summary>
        Public Shared ReadOnly Property TipoModuloNonGestito() As String
            Get
                Return ResourceManager.GetString("TipoModuloNonGestito", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Tipo sonda (Canale).
        '''</summary>
        Public Shared ReadOnly Property TipoSensoreCanale() As String
            Get
                Return ResourceManager.GetString("TipoSensoreCanale", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Tot9e10.
        '''</summary>
        Public Shared ReadOnly Property Tot9e10() As String
            Get
                Return ResourceManager.GetString("Tot9e10", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Uscita.
        '''</summary>
        Public Shared ReadOnly Property Uscita() As String
            Get
                Return ResourceManager.GetString("Uscita", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Uscite negate.
        '''</summary>
        Public Shared ReadOnly Property UsciteNegate() As String
            Get
                Return ResourceManager.GetString("UsciteNegate", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Valore default.
        '''</summary>
        Public Shared ReadOnly Property ValoreDefault() As String
            Get
                Return ResourceManager.GetString("ValoreDefault", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Velocità x2.
        '''</summary>
        Public Shared ReadOnly Property VelocitaX2() As String
            Get
                Return ResourceManager.GetString("VelocitaX2", resourceCulture)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''  Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class TWS
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.TWS", GetType(TWS).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
        '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Autenticazione al login.
        '''</summary>
        Public Shared ReadOnly Property AutenticazioneUtente() As String
            Get
                Return ResourceManager.GetString("AutenticazioneUtente", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Buffers impiegati.
        '''</summary>
        Public Shared ReadOnly Property BuffersReteImpiegati() As String
            Get
                Return ResourceManager.GetString("BuffersReteImpiegati", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Campionamento.
        '''</summary>
        Public Shared ReadOnly Property Campionamento() As String
            Get
                Return ResourceManager.GetString("Campionamento", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Verifica tipo modulo.
        '''</summary>
        Public Shared ReadOnly Property CheckTipoModulo() As String
            Get
                Return ResourceManager.GetString("CheckTipoModulo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Dimensione buffer.
        '''</summary>
        Public Shared ReadOnly Property DimensioneBuffer() As String
            Get
                Return ResourceManager.GetString("DimensioneBuffer", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Dimensione file.
        '''</summary>
        Public Shared ReadOnly Property DimensioneFile() As String
            Get
                Return ResourceManager.GetString("DimensioneFile", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Dimensioni file di log.
        '''</summary>
        Public Shared ReadOnly Property DimensioniFileLog() As String
            Get
                Return ResourceManager.GetString("DimensioniFileLog", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Errori sochets web server.
        '''</summary>
        Public Shared ReadOnly Property ErroriSochetsWebServer() As String
            Get
                Return ResourceManager.GetString("ErroriSochetsWebServer", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a File di log.
        '''</summary>
        Public Shared ReadOnly Property FileLog() As String
            Get
                Return ResourceManager.GetString("FileLog", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a File di log FTP.
        '''</summary>
        Public Shared ReadOnly Property FileLogFTP() As String
            Get
                Return ResourceManager.GetString("FileLogFTP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a File di log web.
        '''</summary>
        Public Shared ReadOnly Property FileLogWEB() As String
            Get
                Return ResourceManager.GetString("FileLogWEB", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Frequenza di scansione.
        '''</summary>
        Public Shared ReadOnly Property FrequenzaScansione() As String
            Get
                Return ResourceManager.GetString("FrequenzaScansione", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Intervallo di campionamento.
        '''</summary>
        Public Shared ReadOnly Property IntervalloCamp() As String
            Get
                Return ResourceManager.GetString("IntervalloCamp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Intervallo di salvataggio.
        '''</summary>
        Public Shared ReadOnly Property IntervalloSalvataggio() As String
            Get
                Return ResourceManager.GetString("IntervalloSalvataggio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Operator mode auto.
        '''</summary>
        Public Shared ReadOnly Property OperatorModeAuto() As String
            Get
                Return ResourceManager.GetString("OperatorModeAuto", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Man/Auto.
        '''</summary>
        Public Shared ReadOnly Property OperatorModeManAuto() As String
            Get
                Return ResourceManager.GetString("OperatorModeManAuto", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Operator mode manuale.
        '''</summary>
        Public Shared ReadOnly Property OperatorModeManuale() As String
            Get
                Return ResourceManager.GetString("OperatorModeManuale", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Opzioni log FTP.
        '''</summary>
        Public Shared ReadOnly Property OpzioniLogFTP() As String
            Get
                Return ResourceManager.GetString("OpzioniLogFTP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Opzioni log web.
        '''</summary>
        Public Shared ReadOnly Property OpzioniLogWEB() As String
            Get
                Return ResourceManager.GetString("OpzioniLogWEB", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Parametri di comunicazione.
        '''</summary>
        Public Shared ReadOnly Property ParametriComunicazione() As String
            Get
                Return ResourceManager.GetString("ParametriComunicazione", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Password FTP.
        '''</summary>
        Public Shared ReadOnly Property PasswordFTP() As String
            Get
                Return ResourceManager.GetString("PasswordFTP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Password messaggi.
        '''</summary>
        Public Shared ReadOnly Property PasswordMessage() As String
            Get
                Return ResourceManager.GetString("PasswordMessage", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Password di lettura.
        '''</summary>
        Public Shared ReadOnly Property PasswordRead() As String
            Get
                Return ResourceManager.GetString("PasswordRead", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Password file.
        '''</summary>
        Public Shared ReadOnly Property PasswordReadFile() As String
            Get
                Return ResourceManager.GetString("PasswordReadFile", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Password di sistema.
        '''</summary>
        Public Shared ReadOnly Property PasswordSystem() As String
            Get
                Return ResourceManager.GetString("PasswordSystem", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Password di scrittura.
        '''</summary>
        Public Shared ReadOnly Property PasswordWrite() As String
            Get
                Return ResourceManager.GetString("PasswordWrite", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Password file di scrittura.
        '''</summary>
        Public Shared ReadOnly Property PasswordWriteFile() As String
            Get
                Return ResourceManager.GetString("PasswordWriteFile", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Richieste ai moduli.
        '''</summary>
        Public Shared ReadOnly Property Richieste() As String
            Get
                Return ResourceManager.GetString("Richieste", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Risposte dai moduli.
        '''</summary>
        Public Shared ReadOnly Property Risposte() As String
            Get
                Return ResourceManager.GetString("Risposte", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Scambio variabili.
        '''</summary>
        Public Shared ReadOnly Property ScambioVariabiliFilesRemoti() As String
            Get
                Return ResourceManager.GetString("ScambioVariabiliFilesRemoti", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Stato PPP.
        '''</summary>
        Public Shared ReadOnly Property StatoPPP() As String
            Get
                Return ResourceManager.GetString("StatoPPP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Tempi di campionamento grafici.
        '''</summary>
        Public Shared ReadOnly Property TempiCampGrafici() As String
            Get
                Return ResourceManager.GetString("TempiCampGrafici", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Tempi di salvataggio grafici.
        '''</summary>
        Public Shared ReadOnly Property TempiSalvataggioGrafici() As String
            Get
                Return ResourceManager.GetString("TempiSalvataggioGrafici", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Indirizzo 1.
        '''</summary>
        Public Shared ReadOnly Property TWS4Indirizzo1() As String
            Get
                Return ResourceManager.GetString("TWS4Indirizzo1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Indirizzo 2.
        '''</summary>
        Public Shared ReadOnly Property TWS4Indirizzo2() As String
            Get
                Return ResourceManager.GetString("TWS4Indirizzo2", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

Public Interface IMCControl
    ''' <summary>
    ''' Evento rilanciato in caso di modifiche al Controllo da parte
    ''' dell'utente (Non richiamato da ObjectToControl e ControlToObject)
    ''' </summary>
    ''' <remarks></remarks>
    Event Modificato As EventHandler

    ''' <summary>
    ''' Public in the interface, so any caller holding an IMCControl can raise Modificato
    ''' through it.
    ''' </summary>
    Sub OnModificato(ByVal e As EventArgs)

    ''' <summary>
    ''' Ritorna
    ''' TRUE  se il controllo è stato variato da quando è stato caricato o dal 
    '''        momento in cui o è stato resettato lo stato di modifica
    ''' FALSE altrimenti
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    ReadOnly Property IsModificato() As Boolean

    ''' <summary>
    ''' Read-only, so validity can only be reported, never forced, through this interface.
    ''' </summary>
    ReadOnly Property IsOK As Boolean

    ''' <summary>
    ''' Copia il valore dell'oggetto nel controllo
    ''' </summary>
    ''' <remarks></remarks>
    Sub ObjectToControl()

    ''' <summary>
    ''' Copia il valore del controllo nell'oggetto
    ''' </summary>
    ''' <remarks></remarks>
    Sub ControlToObject()
End Interface

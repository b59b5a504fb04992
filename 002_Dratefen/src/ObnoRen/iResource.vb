Namespace ObnoRen
''' <summary>
''' Interfaccia che copre il default serialize/deserialize delle reources: 
''' - in fase di init, la risorsa si aspetta di ricevere dal resources manager
'''   il proprio nome, così da poter interrogare il serializer per recuperare la
'''   risorsa
''' In fase di init, la risorsa si controlla se deve "nascondersi" in base
''' alle indicazioni del resourcemanager 
''' </summary>
Public Interface IResource

    ''' <summary>
    ''' Nome che individua la risorsa
    ''' </summary>
    Property ResourceName() As String

    ''' <summary>
    ''' Interfaccia che le risorse devono implementare:
    ''' - il resource manager può inserire le risorse nei menu/toolbar dinamici, 
    '''   e richiede info sulla visibilità della risorsa
    ''' </summary>
    ''' <value>True se la risorsa deve ricondursi nei menu, toolbar e simili</value>
    Property Visible() As Boolean

    ''' <summary>
    ''' Menu/toolbar: il testo da visualizzare nelle voci di menu / toolbar / combobox
    ''' </summary>
    Property ResourceText() As String

    ''' <summary>
    ''' Nome e parametri della funzione sqlclr da eseguire per ottenere dritto dritto
    ''' il resource da db; se è differente da vuoto, il resource provider inserisce la risorsa
    ''' costruita come resource.
    ''' ATTENZIONE: stringa SQL (non parsificata, quindi da passare con tutti gli apici e gli spazi!)
    ''' STRANAMENTE: non ho la property ReadOnly, quindi anche queste devono essere Let/Get!.
    ''' </summary>
    Property SqlCLRCommand() As String

    ''' <summary>
    ''' Stuff da eseguire post deserialize in origine, 
    ''' Facoltativa, in alcuni casi deve fare cose....
    ''' </summary>
    Sub Init_Resource()

End Interface
End Namespace

Module AssemblyVersion

    ' INFO Versioni
    ' ------------------------------------------------------------------------------------
    ' VERSIONE DEL DR-SOFT !!!!!! SOLO CIFRE BASSE DI Revision E Build !!!!!!!!!!!!!!!!!
    ' ripristinare le altre quando cambia il Framework

    Public Const VersionZNET As String = "2.5.9.0"
    ''' <summary>
    ''' VersionDR is kept apart from VersionZNET and is not what Version returns.
    ''' </summary>
    Public Const VersionDR As String = "2.02.0.0"

    Public Const Company As String = "Dratefen"
    Public Const CompanyFull As String = "Dratefen S.r.l."
    Public Const Copyright As String = "Copyright © 2003-2026 Dratefen S.r.l."
    Public Const CompanyWEB As String = "http://www.produttore.example"
    Public Const CompanyEmail As String = "support@produttore.example"
    Public Const OPTION_NUMBER As Integer = 4
    '''
    '''  ATTENZIONE IL NOME DELL'APPLICAZIONE
    ''' NON PUO' CAMBIARE PER EVITARE DI RIREGISTRARE
    ''' TUTTE LE LICENZE DEGLI UTENTI
    '''

    Public Const ApplicationName As String = "Z-NET4 Win"

    ''' <summary>
    ''' Version aliases VersionZNET, so changing VersionZNET changes Version too.
    ''' </summary>
    Public Const Version As String = VersionZNET

    ''' <summary>
    ''' As a Const, this value is compiled into every place that reads it.
    ''' </summary>
    Public Const GUID As String = "ABF86B3F-DB4A-445D-A3BF-AD2EE776EAD9"


End Module

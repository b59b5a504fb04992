Namespace ZNET
Friend Module AssemblyVersion

    'Per impostare i numeri di versione degli assembly rilasciati con il prodotto modificare
    ' le definizioni come in questo esempio
    Public Const VersionZNET As String = "2.02.00.0"
    Public Const VersionDR As String = "2.01.0.0"
    Public Const Company As String = "Dratefen"
    Public Const CompanyFull As String = "Dratefen S.r.l."
    Public Const Copyright As String = "Copyright © 2003-2021 Dratefen S.r.l."
    Public Const CompanyWEB As String = "http://www.dratefen.example"
    Public Const CompanyEmail As String = "support@dratefen.example"
    Public Const OPTION_NUMBER As Integer = 4


    'Questo numero deve cambiare per ogni applicazione
    Public Const ApplicationName As String = "Trend Viewer"
    ''' <summary>
    ''' Version follows VersionDR, not VersionZNET, so changing VersionZNET alone leaves Version
    ''' unchanged.
    ''' </summary>
    Public Const Version As String = VersionDR
    Public Const GUID As String = "E7B19D00-B4D7-4a4e-9ABC-4A0EABD66623"

End Module
End Namespace

''' <summary>
''' Gathers the program's identity, version and contact values as compile-time constants in a
''' module, so any member can be read by its bare name anywhere in the project without an instance;
''' nothing here runs or changes at run time.
''' </summary>
Module AssemblyVersion

    '-------------------------------------------------------------------------
    Public Const VersionZNET As String = "1.51.0.0"
    ''' <summary>
    ''' Short form of the name held in CompanyFull; the two are separate literals, so a rename must
    ''' change both.
    ''' </summary>
    Public Const Company As String = "Dratefen"
    Public Const CompanyFull As String = "Dratefen S.r.l."
    ''' <summary>
    ''' Repeats the company name as literal text rather than building on CompanyFull, so it must be
    ''' kept in step by hand.
    ''' </summary>
    Public Const Copyright As String = "Copyright © 2003-2020 Dratefen S.r.l."
    Public Const CompanyWEB As String = "http://www.company.example"
    Public Const CompanyEmail As String = "supporto@company.example"

    Private Const WINDOWS_SERVICE_OPTION As String = "Windows Service"
    Public Const OPTION_NUMBER As Integer = 4

    '-------------------------------------------------------------------------
    Public Const ApplicationName As String = "Z-NET4 Console"
    ''' <summary>
    ''' Version is defined from VersionZNET, so the two always hold the same string.
    ''' </summary>
    Public Const Version As String = VersionZNET

    '-------------------------------------------------------------------------
    Public Const GUID As String = "409c5946-884b-4449-bb31-1d1b1568ae50"
    Public Const AppID As Integer = 1009

End Module

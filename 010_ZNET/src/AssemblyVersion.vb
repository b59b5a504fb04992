''' <summary>
''' Groups compile-time constants for the assembly's version strings, application name, company
''' details and numeric identifiers, all fixed at build time.
''' </summary>
Friend Module AssemblyVersion
    ''' <summary>
    ''' Version repeats this same string; keep both equal when changing the version.
    ''' </summary>
    Public Const VersionZNET As String = "2.5.9.0"
    Public Const VersionDR As String = "2.02.0.0"
    Public Const Company As String = "Dratefen"
    Public Const CompanyFull As String = "Dratefen S.r.l."
    Public Const Copyright As String = "Copyright © 2003-2026 Dratefen S.r.l."
    Public Const CompanyWEB As String = "http://www.dratefen.it"
    Public Const CompanyEmail As String = "support@dratefen.it"
    Public Const OPTION_NUMBER As Integer = 4
    Public Const ApplicationName As String = "Z-NET4"
    Public Const Version As String = "2.5.9.0"
    ''' <summary>
    ''' The GUID is stored as plain hyphenated 8-4-4-4-12 hex text, without surrounding braces.
    ''' </summary>
    Public Const GUID As String = "D5D62454-1B0F-446A-AA60-0B23B870B201"
    Public Const AppID As Integer = 1004
End Module

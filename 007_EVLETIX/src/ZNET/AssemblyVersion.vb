Namespace ZNET

    ''' <summary>
    ''' Version constants are kept here as literals so each one is a single edit.
    ''' </summary>
    Module AssemblyVersion

#Region "Constants"
        ''' <summary>
        ''' %versionzfirm%
        ''' </summary>
        ''' <remarks>Hard-coded. La VS2003 non supporta la "Global Version".</remarks>
        Public Const VersionZNET As String = "1.37.0.0"

        Public Const Company As String = "Dratefen"
        Public Const CompanyFull As String = "Dratefen S.r.l."
        Private Const mCopyright As String = "Copyright © 2003-2017"
        ''' <summary>
        ''' Built at compile time by joining the two constants with a space between them.
        ''' </summary>
        Public Const Copyright As String = mCopyright & " " & CompanyFull
        Public Const Applicazione As String = "ZNET.DataRec"

        Public Const Version As String = "4.00.*"

        ''' <summary>
        ''' %guid%
        ''' </summary>
        Public Const GUID As String = "C70AB5A7-DA51-4603-A5ED-40C2BA780EA3"

#End Region

    End Module

End Namespace

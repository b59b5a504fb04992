Option Strict On
Option Explicit On

Imports EVLETIX
Imports System.Reflection
Imports System.Resources

Namespace Global.ZNET
Friend Module AssemblyVersion
    Public Const VersionZNET As String = "2.00.41.0"

    Public Const Company As String = "Dratefen"
    Public Const CompanyFull As String = "Dratefen S.r.l."
    Private Const mCopyright As String = "Copyright © 2003-2013 "
    ''' <summary>
    ''' Joined at compile time from the private prefix and full owner name, so changing either
    ''' updates this.
    ''' </summary>
    Public Const Copyright As String = mCopyright & CompanyFull

    Public Const Applicazione As String = "Z-NET3 Trend Viewer Control"
    ''' <summary>
    ''' Aliases the product version so it is defined only once.
    ''' </summary>
    Public Const Version As String = VersionZNET
    Public Const GUID As String = "E09C1053-4A48-42d2-9039-99717277FB32"
End Module
End Namespace

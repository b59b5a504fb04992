Imports Res
Imports System.Windows.Forms
Imports System.Collections.Generic


Namespace ZNET
Module AssemblyVersion
    'Data, General
    Public Const VersionZNET As String = "2.00.41.0"
    Public Const Company As String = "Dratefen"
    Public Const CompanyFull As String = Company & " S.r.l."
    Private Const mCopyright As String = "Copyright © 2003-2013 "
    Public Const Copyright As String = mCopyright & CompanyFull

    Public Const Applicazione As String = "Z-NET3 Data Recorder"
    Public Const Version As String = VersionZNET

    Public Const GUID As String = "6650073C-6EA1-47b0-9406-F3D45608BB47"
    ''' <summary>
    ''' Key that selects this application's row from the embedded info table.
    ''' </summary>
    Public Const AppID As Integer = 1001

    '*** Collection of Options ***
    Private mOptions As New List(Of String)

    '*** Table of Application Info ***
    Private mInfo As InfoDS

    '*** Info about current Application ***
    Private mApplicationInfo As InfoDS.ApplicationRow

    '*** Load Application Info from Resources ***
    Sub New()
        ' Runs once, on first use of any member of this module. Every property below reads the row
        ' found here.
        mInfo = New InfoDS
        Dim sr As New IO.StringReader(CommonRes.Info)
        mInfo.ReadXml(sr)
        sr.Close()

        ' If no row carries AppID, this is Nothing. The loop below then throws, and the module
        ' fails to initialise.
        mApplicationInfo = mInfo.Application.FindByAppID(AppID)
        For Each row As InfoDS.OptionsRow In mApplicationInfo.GetOptionsRows
            mOptions.Add(row.Name)
        Next
    End Sub

    '*** Project Extension for current Application ***
    Public ReadOnly Property ProjectExtension() As String
        Get
            Return mApplicationInfo.Extension
        End Get
    End Property

    '*** Project Application ID ***
    Public ReadOnly Property ApplicationID() As String
        Get
            Return mApplicationInfo.ApplicationID
        End Get
    End Property

    '*** Project FileName for current Application ***
    Public ReadOnly Property FileName() As String
        Get
            Return mApplicationInfo.FileName
        End Get
    End Property

    '*** Application Name for current Application ***
    Public ReadOnly Property Name() As String
        Get
            Return mApplicationInfo.Name
        End Get
    End Property


    '*** Collection of Options NOT SUPPORTED!!! ***
    Public ReadOnly Property Options() As List(Of String)
        Get
            ' Returns the list itself, not a copy, so a change made by one caller is seen by all
            ' callers.
            Return mOptions
        End Get
    End Property

    '*** Project Import Enable/Disable status ***
    Public ReadOnly Property ImportEnabled() As Boolean
        Get
            Return mApplicationInfo.ImportaFileEnabled
        End Get
    End Property

    '*** Project ImportFileExtension setting for current Application ***
    Public ReadOnly Property ImportFileExtension() As String
        Get
            Return mApplicationInfo.FileImportExt
        End Get
    End Property

End Module
End Namespace

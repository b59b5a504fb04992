' Reads three XML texts into typed datasets and serves them to the rest of the driver. Load fills
' the constants, definition and translation sets, and the read-only properties return those same
' dataset objects or single tables from them. Shared helpers map a table's ID column to its name
' column and back, while the instance lookups search the definition set for error texts and data
' types. Load must run before any lookup, or the lookups search empty tables.
Option Explicit On 

Imports System.Data
Imports System.IO
Imports System.Reflection

Imports Landador.Utility.File.Security
Imports Dratefen

Namespace Dratefen.Driver
Public Class Configuration

    ''' <summary>
    ''' Created empty with the object and refilled by each Load, so dataset references already
    ''' handed out by the properties stay the same objects after a reload.
    ''' </summary>
    Private mDSCostanti As New ConstDS
    Private mDefinition As New DefinitionDS
    Private mDSLingue As New LingueDS

    Public Sub Load(i_costantTxt As String, i_costantLangTxt As String, i_definitionTxt As String)
        Dim sr As StringReader

        'load constant file
        sr = New StringReader(i_costantTxt)
        ' Clearing first makes a repeated Load replace earlier rows instead of adding to them.
        mDSCostanti.Clear()
        mDSCostanti.ReadXml(sr)
        sr.Close()

        'load definition file
        sr = New StringReader(i_definitionTxt)
        mDefinition.Clear()
        mDefinition.ReadXml(sr)
        sr.Close()

        'load translation file
        sr = New StringReader(i_costantLangTxt)
        mDSLingue.Clear()
        mDSLingue.ReadXml(sr)
        sr.Close()

    End Sub

    Private Function getResourceStream(name As String) As Stream
        Dim asm As Assembly = Assembly.GetEntryAssembly()
        Dim nspace As String = Me.GetType().Namespace
        ' The resource name is this class's namespace, a dot and the given name, looked up in the
        ' entry assembly.
        Return asm.GetManifestResourceStream(nspace & "." & name)
    End Function

    Public ReadOnly Property Costanti() As ConstDS
        Get
            Return mDSCostanti
        End Get
    End Property

    Public ReadOnly Property CostantiLocalizzate() As LingueDS
        Get
            Return mDSLingue
        End Get
    End Property

    Public ReadOnly Property Definition() As DefinitionDS
        Get
            Return mDefinition
        End Get
    End Property

    Public ReadOnly Property Parity() As LingueDS.ParityDataTable
        Get
            Return mDSLingue.Parity
        End Get
    End Property

    Public ReadOnly Property Views() As LingueDS.ViewsDataTable
        Get
            Return mDSLingue.Views
        End Get
    End Property

    Public ReadOnly Property Baudrate() As ConstDS.BaudrateDataTable
        Get
            Return mDSCostanti.Baudrate
        End Get
    End Property

    Public ReadOnly Property TipoConnessione() As LingueDS.TipoConnessioneDataTable
        Get
            Return mDSLingue.TipoConnessione
        End Get
    End Property

    ''' <summary>
    ''' Treats column 0 as the ID and column 1 as the name; the first matching row wins, and an
    ''' empty string means no match.
    ''' </summary>
    Public Shared Function GetNomeFromID(ByVal dt As DataTable, ByVal ID As Integer) As String
        Dim rows As DataRow()
        rows = dt.Select(dt.Columns(0).ColumnName & "=" & ID)
        If rows.Length = 0 Then
            Return String.Empty
        Else
            Return rows(0).Item(1).ToString()
        End If

    End Function

    Public Shared Function GetIDFromNome(ByVal dt As DataTable, ByVal name As String) As Integer
        Dim rows As DataRow()
        ' Single quotes are doubled so a name like l'area gives the filter literal 'l''area'; no
        ' match returns -1.
        rows = dt.Select(dt.Columns(1).ColumnName & "='" & Replace(name, "'", "''") & "'")
        If rows.Length = 0 Then
            Return -1
        Else
            Return CInt(rows(0).Item(0))
        End If
    End Function

    Public ReadOnly Property Intervals() As LingueDS.IntervalsDataTable
        Get
            Return mDSLingue.Intervals
        End Get
    End Property

    Public Function GetErrorCode(ByVal protocol As Integer, ByVal i As Integer, ByVal j As Integer) As String

        Dim row As DefinitionDS.MainCodesRow
        Dim row2 As DefinitionDS.SubCodesRow
        ' i is the main code and j the sub code; the two Find methods take their key parts in
        ' different orders. With no main row the result is Undefined error, and a sub row's text
        ' is joined to the main text with a dash.
        row = mDefinition.MainCodes.FindByMainCodeProtocol(i, protocol)

        If row Is Nothing Then
            Return "Undefined error"
        Else

            row2 = mDefinition.SubCodes.FindByProtocolMainCodeSubCode(protocol, i, j)
            If row2 Is Nothing Then
                Return row.Errors
            Else
                Return row.Errors & " - " & row2.Errors
            End If

        End If

    End Function

    Public Function TipoDatiFindByIDTipoPLC(ByVal tipoPLC As Integer) As DefinitionDS.TipoDatiRow()

        ' Returns an empty array when no row has that PLC type.
        Return mDefinition.TipoDati.Select("IDTipoPLC=" & tipoPLC)

    End Function

    Public Function TipoDatiFindByIDTipoPLCIDTipoArea(ByVal tipoPLC As Integer, ByVal area As Integer) As DefinitionDS.TipoDatiRow()

        ' Both conditions must hold for a row to be returned.
        Return mDefinition.TipoDati.Select("IDTipoPLC=" & tipoPLC & " AND IDArea=" & area)

    End Function

End Class

End Namespace

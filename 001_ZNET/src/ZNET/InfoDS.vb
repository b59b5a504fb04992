Namespace ZNET
''' <summary>
''' Table of the suite's applications (id, name, file name, project extension, import settings) and
''' their options, read by AssemblyVersion from the XML in CommonRes.Info.
''' </summary>
Public Class InfoDS : Inherits DataSet

#Region " Campi "
    Private mApplication As ApplicationDataTable
    Private mOptions As OptionsDataTable
#End Region

    Public Sub New()
        MyBase.New("InfoDS")
        Me.Namespace = "http://tempuri.org/InfoDS.xsd"
        mApplication = New ApplicationDataTable
        mOptions = New OptionsDataTable
        Me.Tables.Add(mApplication)
        Me.Tables.Add(mOptions)
        ' Both tables are added before this line because a relation can only join columns of
        ' tables already in this DataSet. Passing False creates no constraints, so an option row
        ' may carry an AppID with no matching application, and removing an application leaves its
        ' options in place; GetOptionsRows still follows this relation by its name.
        Me.Relations.Add("Application_Options", mApplication.Columns("AppID"), mOptions.Columns("AppID"), False)
    End Sub

#Region " Proprietà "
    Public ReadOnly Property Application() As ApplicationDataTable
        Get
            Return mApplication
        End Get
    End Property

    Public ReadOnly Property Options() As OptionsDataTable
        Get
            Return mOptions
        End Get
    End Property
#End Region

#Region " Tabelle "
    ''' <summary>
    ''' One row per application, keyed by AppID.
    ''' </summary>
    Public Class ApplicationDataTable : Inherits DataTable
        Public Sub New()
            MyBase.New("Application")
            ' Columns.Add returns the new column, so AppID is created and made the sole primary
            ' key in one step. Rows.Find in FindByAppID depends on this key, and adding a second
            ' row with the same AppID throws.
            Me.PrimaryKey = New DataColumn() {Me.Columns.Add("AppID", GetType(Integer))}
            Me.Columns.Add("Name", GetType(String))
            Me.Columns.Add("ApplicationID", GetType(String))
            Me.Columns.Add("FileName", GetType(String))
            Me.Columns.Add("Extension", GetType(String))
            Me.Columns.Add("ImportaFileEnabled", GetType(Boolean))
            Me.Columns.Add("FileImportExt", GetType(String))
        End Sub

        ''' <summary>
        ''' The application's row, or Nothing when no row has that id.
        ''' </summary>
        Public Function FindByAppID(ByVal appID As Integer) As ApplicationRow
            ' The cast holds because NewRowFromBuilder makes every row of this table an
            ' ApplicationRow; when Find returns Nothing, the cast passes Nothing through.
            Return DirectCast(Me.Rows.Find(appID), ApplicationRow)
        End Function

        ''' <summary>
        ''' This override and NewRowFromBuilder work as a pair, so NewRow and rows loaded from XML
        ''' come out as ApplicationRow instances.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(ApplicationRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ApplicationRow(builder)
        End Function
    End Class

    ''' <summary>
    ''' The options of the applications, one row per option name.
    ''' </summary>
    Public Class OptionsDataTable : Inherits DataTable
        Public Sub New()
            MyBase.New("Options")
            ' No key is set here, so several options may share an AppID, and the same name may
            ' appear more than once.
            Me.Columns.Add("AppID", GetType(Integer))
            Me.Columns.Add("Name", GetType(String))
        End Sub

        Protected Overrides Function GetRowType() As Type
            Return GetType(OptionsRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New OptionsRow(builder)
        End Function
    End Class
#End Region

#Region " Righe "
    Public Class ApplicationRow : Inherits DataRow
        ''' <summary>
        ''' Friend, so rows are made through the table's NewRow rather than by callers outside the
        ''' assembly.
        ''' </summary>
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public ReadOnly Property AppID() As Integer
            Get
                ' No null check is needed, since a primary key column cannot hold DBNull.
                Return CInt(Me("AppID"))
            End Get
        End Property

        Public ReadOnly Property Name() As String
            Get
                Return testo("Name")
            End Get
        End Property

        Public ReadOnly Property ApplicationID() As String
            Get
                Return testo("ApplicationID")
            End Get
        End Property

        Public ReadOnly Property FileName() As String
            Get
                Return testo("FileName")
            End Get
        End Property

        Public ReadOnly Property Extension() As String
            Get
                Return testo("Extension")
            End Get
        End Property

        ''' <summary>
        ''' False when the value is missing.
        ''' </summary>
        Public ReadOnly Property ImportaFileEnabled() As Boolean
            Get
                ' AndAlso stops before CBool when the value is DBNull, which CBool cannot convert.
                Return Not IsNull("ImportaFileEnabled") AndAlso CBool(Me("ImportaFileEnabled"))
            End Get
        End Property

        Public ReadOnly Property FileImportExt() As String
            Get
                Return testo("FileImportExt")
            End Get
        End Property

        Public Function GetOptionsRows() As OptionsRow()
            ' A typed child array is returned. Example: an application with no options gives
            ' righe.Length 0, res is declared with upper bound -1, and the result is an empty
            ' array rather than Nothing.
            Dim righe() As DataRow = Me.GetChildRows("Application_Options")
            Dim res(righe.Length - 1) As OptionsRow
            ' Array.Copy casts each DataRow to OptionsRow, which succeeds because OptionsDataTable
            ' builds only OptionsRow instances.
            Array.Copy(righe, res, righe.Length)
            Return res
        End Function

        ''' <summary>
        ''' A missing text reads as an empty string.
        ''' </summary>
        Private Function testo(ByVal colonna As String) As String
            ' Checked first because CStr on a DBNull value throws.
            If IsNull(colonna) Then Return String.Empty
            Return CStr(Me(colonna))
        End Function
    End Class

    Public Class OptionsRow : Inherits DataRow
        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return CStr(Me("Name"))
            End Get
        End Property
    End Class
#End Region

End Class
End Namespace

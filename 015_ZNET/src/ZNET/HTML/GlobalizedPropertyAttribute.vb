' Attributes that attach resource names and resource table names to properties and classes, plus a
' category attribute that localizes its own text. The property and class attributes only store
' strings for whatever code reads them. GlobalizedCategoryAttribute looks its category up in the
' executing assembly's resources, using the table named by TableName.
Imports System.ComponentModel
Imports System.Resources

Namespace ZNET.HTML
''' <summary>
''' Allowed on properties only; holds a resource name, plus a description and table that can be set
''' as named arguments.
''' </summary>
<AttributeUsage(AttributeTargets.Property)> _
Public Class GlobalizedPropertyAttribute
	Inherits System.Attribute
	Private resourceName As String = ""
	Private resourceDescription As String = ""
	Private resourceTable As String = ""
	
	
	Public Sub New(ByVal name As String)
		MyBase.New()
		resourceName = name
	End Sub
	
	
	Public Property Name() As String
		Get
			Return resourceName
		End Get
        Set(ByVal Value As String)
            resourceName = Value
        End Set
	End Property
	
	
	Public Property Description() As String
		Get
			Return resourceDescription
		End Get
        Set(ByVal Value As String)
            resourceDescription = Value
        End Set
	End Property
	
	Public Property Table() As String
		Get
			Return resourceTable
		End Get
        Set(ByVal Value As String)
            resourceTable = Value
        End Set
	End Property
	
End Class

	''' <summary>
	''' Class-level attribute that holds only a resource table name, fixed at construction.
	''' </summary>
	<AttributeUsage(AttributeTargets.Class)> _
 	Public Class GlobalizedObjectAttribute
	Inherits System.Attribute
		
	Private resourceTable As String = ""
	Public Sub New(ByVal name As String)
		MyBase.New()
		resourceTable = name
	End Sub
	
	Public ReadOnly Property Table() As String
		Get
			Return resourceTable
		End Get
	End Property
		
		
End Class


    <AttributeUsage(AttributeTargets.Property, Inherited:=True)> _
    Public Class GlobalizedCategoryAttribute
        Inherits CategoryAttribute
        Private table As String = ""

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal name As String)
            MyBase.New(name)
        End Sub

        Public Property TableName() As String
            Get
                Return table
            End Get
            Set(ByVal Value As String)
                table = Value
            End Set
        End Property

        ''' <summary>
        ''' CategoryAttribute calls this to translate the category. The name is looked up in the
        ''' resource table given by TableName, so TableName has to be set as a named argument for
        ''' the lookup to use it.
        ''' </summary>
        Protected Overrides Function GetLocalizedString(ByVal value As String) As String
            Dim val As String = MyBase.GetLocalizedString(value)

            Dim rm As ResourceManager = New ResourceManager(table, Reflection.Assembly.GetExecutingAssembly)
            Dim localizedValue As String

            ' If the resource set cannot be found or read, the untranslated category name is
            ' returned.
            Try
                localizedValue = rm.GetString(value)
            Catch e As Exception
                localizedValue = value
            End Try

            ' the resultant string
            Return localizedValue
        End Function
    End Class
End Namespace

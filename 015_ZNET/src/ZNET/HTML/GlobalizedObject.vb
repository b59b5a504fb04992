Imports System.ComponentModel

Namespace ZNET.HTML
''' <summary>
''' Base of the objects shown in the property grid. It hands the grid its properties through
''' GlobalizedPropertyDescriptor, which reads the display name and description from the resource table
''' of the class (see GlobalizedObjectAttribute / GlobalizedPropertyAttribute). A class with no table in
''' the assembly keeps its plain property descriptors, so the grid still shows the property names.
''' </summary>
<Serializable()> Public MustInherit Class GlobalizedObject
    Implements ICustomTypeDescriptor

    <NonSerialized()> Private mGlobalizedProps As PropertyDescriptorCollection

#Region "ICustomTypeDescriptor"
    Public Function GetAttributes() As AttributeCollection Implements ICustomTypeDescriptor.GetAttributes
        Return TypeDescriptor.GetAttributes(Me, True)
    End Function

    Public Function GetClassName() As String Implements ICustomTypeDescriptor.GetClassName
        Return TypeDescriptor.GetClassName(Me, True)
    End Function

    Public Function GetComponentName() As String Implements ICustomTypeDescriptor.GetComponentName
        Return TypeDescriptor.GetComponentName(Me, True)
    End Function

    Public Function GetConverter() As TypeConverter Implements ICustomTypeDescriptor.GetConverter
        Return TypeDescriptor.GetConverter(Me, True)
    End Function

    Public Function GetDefaultEvent() As EventDescriptor Implements ICustomTypeDescriptor.GetDefaultEvent
        Return TypeDescriptor.GetDefaultEvent(Me, True)
    End Function

    Public Function GetDefaultProperty() As PropertyDescriptor Implements ICustomTypeDescriptor.GetDefaultProperty
        Return TypeDescriptor.GetDefaultProperty(Me, True)
    End Function

    Public Function GetEditor(ByVal editorBaseType As Type) As Object Implements ICustomTypeDescriptor.GetEditor
        Return TypeDescriptor.GetEditor(Me, editorBaseType, True)
    End Function

    Public Function GetEvents() As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
        Return TypeDescriptor.GetEvents(Me, True)
    End Function

    Public Function GetEvents(ByVal attributes() As Attribute) As EventDescriptorCollection Implements ICustomTypeDescriptor.GetEvents
        Return TypeDescriptor.GetEvents(Me, attributes, True)
    End Function

    Public Function GetPropertyOwner(ByVal pd As PropertyDescriptor) As Object Implements ICustomTypeDescriptor.GetPropertyOwner
        Return Me
    End Function

    Public Function GetProperties() As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
        Return GetProperties(Nothing)
    End Function

    Public Function GetProperties(ByVal attributes() As Attribute) As PropertyDescriptorCollection Implements ICustomTypeDescriptor.GetProperties
        Dim baseProps As PropertyDescriptorCollection = TypeDescriptor.GetProperties(Me, attributes, True)
        If Not HaTabella() Then Return baseProps
        If mGlobalizedProps Is Nothing Then
            mGlobalizedProps = New PropertyDescriptorCollection(Nothing)
            For Each pd As PropertyDescriptor In baseProps
                mGlobalizedProps.Add(New GlobalizedPropertyDescriptor(pd))
            Next
        End If
        Return mGlobalizedProps
    End Function
#End Region

    ''' <summary>
    ''' True when the assembly holds the resource table that GlobalizedPropertyDescriptor reads for this
    ''' class (the name in GlobalizedObjectAttribute, else Namespace.Class).
    ''' </summary>
    Private Function HaTabella() As Boolean
        Dim tabella As String = Me.GetType().Namespace & "." & Me.GetType().Name
        For Each a As Object In Me.GetType().GetCustomAttributes(GetType(GlobalizedObjectAttribute), True)
            tabella = CType(a, GlobalizedObjectAttribute).Table
        Next
        Return Array.IndexOf(Me.GetType().Assembly.GetManifestResourceNames(), tabella & ".resources") >= 0
    End Function

End Class
End Namespace

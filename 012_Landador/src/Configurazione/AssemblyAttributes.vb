Imports System.Reflection

Namespace Configurazione

    ''' <summary>
    ''' Legge gli attributi descrittivi di un assembly (titolo, versione, azienda...).
    ''' </summary>
    Public Class AssemblyAttributes

        ''' <summary>
        ''' The assembly whose attributes are read. Every property queries it again on each access,
        ''' so nothing is cached between calls.
        ''' </summary>
        Private ReadOnly mAssembly As Assembly

        Public Sub New(ByVal asm As Assembly)
            mAssembly = asm
        End Sub

        ''' <summary>
        ''' Returns the first attribute of type T declared directly on the assembly (inherit is
        ''' False), or Nothing when there is none. Every property below checks for that Nothing
        ''' before reading the attribute.
        ''' </summary>
        Private Function attributo(Of T As Attribute)() As T
            Dim a() As Object = mAssembly.GetCustomAttributes(GetType(T), False)
            If a.Length = 0 Then Return Nothing
            Return DirectCast(a(0), T)
        End Function

        ''' <summary>Titolo; se manca, il nome dell'assembly.</summary>
        Public ReadOnly Property Title() As String
            Get
                Dim a As AssemblyTitleAttribute = attributo(Of AssemblyTitleAttribute)()
                ' An attribute with an empty title is treated the same as a missing one, so the
                ' result is the assembly's simple name rather than an empty string.
                If a Is Nothing OrElse a.Title.Length = 0 Then Return mAssembly.GetName().Name
                Return a.Title
            End Get
        End Property

        Public ReadOnly Property Description() As String
            Get
                Dim a As AssemblyDescriptionAttribute = attributo(Of AssemblyDescriptionAttribute)()
                ' A missing description gives an empty string rather than Nothing, so
                ' App.Descrizione can fall back to the title with a single IsNullOrEmpty test.
                If a Is Nothing Then Return String.Empty
                Return a.Description
            End Get
        End Property

        Public ReadOnly Property Company() As String
            Get
                Dim a As AssemblyCompanyAttribute = attributo(Of AssemblyCompanyAttribute)()
                If a Is Nothing Then Return String.Empty
                Return a.Company
            End Get
        End Property

        Public ReadOnly Property Copyright() As String
            Get
                Dim a As AssemblyCopyrightAttribute = attributo(Of AssemblyCopyrightAttribute)()
                If a Is Nothing Then Return String.Empty
                Return a.Copyright
            End Get
        End Property

        ''' <summary>Versione dell'assembly come testo, per esempio "2.5.9.0".</summary>
        Public ReadOnly Property Version() As String
            Get
                Return mAssembly.GetName().Version.ToString()
            End Get
        End Property

        Public ReadOnly Property VersionMajor() As Integer
            Get
                Return mAssembly.GetName().Version.Major
            End Get
        End Property

        Public ReadOnly Property VersionMinor() As Integer
            Get
                Return mAssembly.GetName().Version.Minor
            End Get
        End Property

    End Class

End Namespace

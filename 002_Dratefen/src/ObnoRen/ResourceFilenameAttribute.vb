Namespace ObnoRen
''' <summary>
''' Attributo da applicare alle proprietà dei resources per indicare il
''' file nel quale salvare le risorse all'apertura di un form: c'è la
''' convenzione (implicita) che tali proprietà devono avere visibilità
''' Public, come i controls del designer; se marcate Private, necessitano
''' di tale attributo per far in modo che il file sia il medesimo per
''' tutto l'assembly
''' </summary>
<System.AttributeUsage(System.AttributeTargets.Property, AllowMultiple:=False, Inherited:=False)> _
Public NotInheritable Class ResourceFilenameAttribute
    Inherits Attribute

#Region "Costructor"

    ''' <summary>
    ''' Names the file the marked property's resources are saved in. At most one per property, and
    ''' not inherited by overrides.
    ''' </summary>
    Public Sub New(ByVal Filename As String)
        Me.Filename = Filename
    End Sub

    ''' <summary>
    ''' Leaves Filename Nothing unless it is set as a named argument.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region

#Region "Properties"

    Public Property Filename() As String

#End Region
End Class
End Namespace

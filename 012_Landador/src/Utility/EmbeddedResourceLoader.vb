Imports System.IO
Imports System.Reflection

Namespace Utility

    ''' <summary>
    ''' Apre le risorse incorporate negli assembly.
    ''' </summary>
    Public NotInheritable Class EmbeddedResourceLoader

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Lo stream della risorsa incorporata con il nome dato, cercata nel namespace del tipo
        ''' indicato (Namespace.nome) e poi con il solo nome; Nothing se l'assembly non la contiene.
        ''' </summary>
        Public Shared Function OpenResourceStream(ByVal asm As Assembly, ByVal tipo As Type, ByVal nome As String) As Stream
            Dim s As Stream = Nothing
            If tipo IsNot Nothing Then s = asm.GetManifestResourceStream(tipo, nome)
            If s Is Nothing Then s = asm.GetManifestResourceStream(nome)
            Return s
        End Function

    End Class

End Namespace

Option Strict On
Option Explicit On

Imports System.Resources

Friend Module ResourceHolder

    Private resourceMan As ResourceManager

    Public Function GetSharedResourceManager() As ResourceManager
        If (resourceMan Is Nothing) Then
            resourceMan = ResourceStrings.GetResourceManager()
        End If
        Return resourceMan
    End Function

End Module

' Sets a process environment variable through the Win32 SetEnvironmentVariable function after
' demanding write permission for that name.
Imports System.Runtime.InteropServices
Imports System.Xml.Serialization
Imports System.Security.Permissions

Namespace ZNET.HTML
    Class VariabiliAmbiente
        <DllImport("kernel32.dll", _
            CharSet:=CharSet.Auto, SetLastError:=True)> _
        Public Shared Function SetEnvironmentVariable(ByVal lpName As String, ByVal lpValue As String) As Boolean
        End Function ' SetEnvironmentVariable 

        Private Sub New()
        End Sub

        Public Shared Function setEnvVar(ByVal envVar As String, ByVal envVal As String) As Boolean
            Try
                Dim setEnv As EnvironmentPermission = New _
                         EnvironmentPermission(EnvironmentPermissionAccess.Write, envVar)
                setEnv.Demand()
                ' If the demand or the call throws, the empty Catch leaves the function to return
                ' its default False.
                Return VariabiliAmbiente.SetEnvironmentVariable(envVar, envVal)
            Catch
            End Try
        End Function

    End Class
End Namespace

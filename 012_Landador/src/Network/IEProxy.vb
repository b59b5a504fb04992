Imports Microsoft.Win32

Namespace Network

    ''' <summary>
    ''' Proxy di Internet Explorer / WinINet dell'utente (HKCU\...\Internet Settings): Enable è
    ''' ProxyEnable, IgnoraIndirizziLocali è la voce "&lt;local&gt;" di ProxyOverride. Sotto Mono il
    ''' registro è quello emulato di Mono.
    ''' </summary>
    Public Class IEProxy

        Private Const CHIAVE As String = "Software\Microsoft\Windows\CurrentVersion\Internet Settings"
        Private Const LOCALI As String = "<local>"

        Public Property Enable As Boolean
        Public Property IgnoraIndirizziLocali As Boolean

        Public Sub LeggiRegistry()
            ' OpenSubKey opens the key read-only and returns Nothing when it does not exist; both
            ' flags then fall back to False.
            Using k As RegistryKey = Registry.CurrentUser.OpenSubKey(CHIAVE)
                If k Is Nothing Then
                    Enable = False
                    IgnoraIndirizziLocali = False
                    Return
                End If
                ' A missing ProxyEnable reads as 0, so the proxy counts as disabled.
                Enable = Convert.ToInt32(k.GetValue("ProxyEnable", 0)) <> 0
                ' An entry counts only if it matches "<local>" exactly after trimming; the
                ' comparison is case-sensitive.
                IgnoraIndirizziLocali = voci(CStr(k.GetValue("ProxyOverride", String.Empty))).Contains(LOCALI)
            End Using
        End Sub

        Public Sub ScriviRegistry()
            ' CreateSubKey opens the key for writing and creates it if it is missing.
            Using k As RegistryKey = Registry.CurrentUser.CreateSubKey(CHIAVE)
                k.SetValue("ProxyEnable", If(Enable, 1, 0), RegistryValueKind.DWord)
                Dim lista As List(Of String) = voci(CStr(k.GetValue("ProxyOverride", String.Empty)))
                ' The other bypass entries are kept in their order, and "<local>" is moved to the
                ' end. For example, "*.lan; <local>;10.*" with IgnoraIndirizziLocali True is
                ' written back as "*.lan;10.*;<local>".
                lista.Remove(LOCALI)
                If IgnoraIndirizziLocali Then lista.Add(LOCALI)
                k.SetValue("ProxyOverride", String.Join(";", lista.ToArray()), RegistryValueKind.String)
            End Using
        End Sub

        ''' <summary>
        ''' Splits on ';', trims each entry and drops empty ones, so ";;a ; " gives a list holding
        ''' only "a".
        ''' </summary>
        Private Shared Function voci(ByVal testo As String) As List(Of String)
            Dim lista As New List(Of String)
            For Each v As String In testo.Split(";"c)
                If v.Trim().Length > 0 Then lista.Add(v.Trim())
            Next
            Return lista
        End Function

    End Class

End Namespace

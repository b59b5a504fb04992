Imports System.Net.NetworkInformation
Imports System.Net.Sockets

Namespace Network

    ''' <summary>
    ''' Indirizzo IPv4 con la sua subnet mask, in forma testuale ("192.168.1.10", "255.255.255.0").
    ''' </summary>
    Public Class AddressSubnet
        Public Property Address As String = String.Empty
        Public Property SubnetMask As String = String.Empty
    End Class

    ''' <summary>
    ''' Impostazioni IP delle schede di rete del PC. La lettura usa System.Net.NetworkInformation e
    ''' funziona ovunque; le modifiche, il salvataggio e il ripristino eseguono netsh e ci sono solo
    ''' su Windows: altrove sollevano PlatformNotSupportedException con un messaggio da mostrare.
    ''' </summary>
    Public NotInheritable Class NetSh

        Private Sub New()
        End Sub

#Region " Lettura "

        ''' <summary>
        ''' Nomi delle schede di rete (escluso il loopback), o Nothing se non ce ne sono.
        ''' </summary>
        Public Shared Function GetInterface() As String()
            Dim nomi As New List(Of String)
            For Each ni As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                If ni.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then nomi.Add(ni.Name)
            Next
            If nomi.Count = 0 Then Return Nothing
            Return nomi.ToArray()
        End Function

        Public Shared Function IsDHCP(ByVal nic As String) As Boolean
            Dim ni As NetworkInterface = trova(nic)
            Try
                Return ni.GetIPProperties().GetIPv4Properties().IsDhcpEnabled
            Catch ex As Exception When TypeOf ex Is NotImplementedException OrElse TypeOf ex Is NetworkInformationException OrElse TypeOf ex Is NullReferenceException
                ' Mono does not know the DHCP state of every system: the adapter is shown as static.
                Return False
            End Try
        End Function

        Public Shared Function IPAdresses(ByVal nic As String) As List(Of AddressSubnet)
            Dim lista As New List(Of AddressSubnet)
            For Each ua As UnicastIPAddressInformation In trova(nic).GetIPProperties().UnicastAddresses
                If ua.Address.AddressFamily <> AddressFamily.InterNetwork Then Continue For
                Dim maschera As String = String.Empty
                Try
                    If ua.IPv4Mask IsNot Nothing Then maschera = ua.IPv4Mask.ToString()
                Catch ex As NotImplementedException
                End Try
                lista.Add(New AddressSubnet With {.Address = ua.Address.ToString(), .SubnetMask = maschera})
            Next
            Return lista
        End Function

        Private Shared Function trova(ByVal nic As String) As NetworkInterface
            For Each ni As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                If ni.Name = nic Then Return ni
            Next
            Throw New ArgumentException("Scheda di rete non trovata: " & nic)
        End Function

#End Region

#Region " Modifica (netsh) "

        Public Shared Sub DeleteAddress(ByVal nic As String, ByVal address As AddressSubnet)
            esegui("interface ip delete address name=""" & nic & """ addr=" & address.Address)
        End Sub

        Public Shared Sub AddAddressStatic(ByVal nic As String, ByVal address As AddressSubnet)
            esegui("interface ip add address name=""" & nic & """ addr=" & address.Address & " mask=" & address.SubnetMask)
        End Sub

        Public Shared Sub SetAddressStatic(ByVal nic As String, ByVal address As AddressSubnet)
            esegui("interface ip set address name=""" & nic & """ source=static addr=" & address.Address & " mask=" & address.SubnetMask)
        End Sub

        Public Shared Sub SetAddressDHCP(ByVal nic As String)
            esegui("interface ip set address name=""" & nic & """ source=dhcp")
        End Sub

        ''' <summary>
        ''' Configurazione IP di tutte le schede come script netsh (netsh interface ip dump).
        ''' </summary>
        Public Shared Function SaveInterface() As String
            Return esegui("interface ip dump")
        End Function

        ''' <summary>
        ''' Riapplica uno script prodotto da SaveInterface.
        ''' </summary>
        Public Shared Sub RestoreInterface(ByVal script As String)
            Dim file As String = IO.Path.GetTempFileName()
            Try
                IO.File.WriteAllText(file, script)
                esegui("-f """ & file & """")
            Finally
                IO.File.Delete(file)
            End Try
        End Sub

        ''' <summary>
        ''' Esegue netsh con gli argomenti dati e ne restituisce l'output; un codice d'uscita diverso
        ''' da 0 diventa un'eccezione con il testo di netsh.
        ''' </summary>
        Private Shared Function esegui(ByVal argomenti As String) As String
            If Environment.OSVersion.Platform <> PlatformID.Win32NT Then
                Throw New PlatformNotSupportedException("La configurazione della rete (netsh) è disponibile solo su Windows. Comando non eseguito: netsh " & argomenti)
            End If
            Dim psi As New ProcessStartInfo("netsh", argomenti)
            psi.UseShellExecute = False
            psi.CreateNoWindow = True
            psi.RedirectStandardOutput = True
            psi.RedirectStandardError = True
            Using p As Process = Process.Start(psi)
                Dim output As String = p.StandardOutput.ReadToEnd()
                Dim errori As String = p.StandardError.ReadToEnd()
                p.WaitForExit()
                If p.ExitCode <> 0 Then Throw New InvalidOperationException(If(errori.Trim().Length > 0, errori, output).Trim())
                Return output
            End Using
        End Function

#End Region

    End Class

End Namespace

Imports System.Diagnostics
Imports System.IO
Imports Xunit

''' <summary>
''' The Modbus TCP stand-in of stubs/modbus-device, started on a free port of 127.0.0.1 for a test
''' (also linked into DR.Tests).
''' </summary>
Friend Module StandInModbus

    ''' <summary>A file of stubs/modbus-device, found in a folder above the test assembly's.</summary>
    Friend Function PercorsoStub(ByVal nome As String) As String
        Dim d As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do While d IsNot Nothing
            Dim p As String = Path.Combine(d.FullName, "stubs", "modbus-device", nome)
            If File.Exists(p) Then Return p
            d = d.Parent
        Loop
        Throw New FileNotFoundException(nome)
    End Function

    ''' <summary>
    ''' Starts the stand-in seeded from <paramref name="seme"/>; it stops by itself after 60 s.
    ''' <paramref name="porta"/> takes the port it listens on.
    ''' </summary>
    Friend Function Avvia(ByVal seme As String, ByRef porta As Integer) As Process
        Dim psi As New ProcessStartInfo("/usr/bin/python3", """" & PercorsoStub("modbus_device.py") & """ 0 """ & seme & """ --durata 60")
        psi.UseShellExecute = False
        psi.RedirectStandardOutput = True
        Dim slave As Process = Process.Start(psi)
        Dim riga = slave.StandardOutput.ReadLineAsync()
        Assert.True(riga.Wait(10000), "the Modbus stand-in did not start")
        porta = Integer.Parse(riga.Result.Substring(riga.Result.LastIndexOf(":"c) + 1))
        Return slave
    End Function

End Module

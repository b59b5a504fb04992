Imports System.IO

Namespace ZNET
''' <summary>
''' Shares the licence points in use among the DataRecorder instances running on this computer.
''' Each instance writes its points to a file named after its process id in a common folder;
''' Update() sums the points of the other instances that are still running.
''' </summary>
Public Class clsProcess

#Region " Campi "
    Private mUsedPoints As Integer
    Private ReadOnly mCartella As String = Path.Combine(Path.GetTempPath(), "DR.Punti")
    Private ReadOnly mId As Integer = Process.GetCurrentProcess().Id
#End Region

#Region " Proprietà "
    ''' <summary>
    ''' Points used by the other running instances, as read by the last Update().
    ''' </summary>
    Public ReadOnly Property UsedPoints() As Integer
        Get
            Return mUsedPoints
        End Get
    End Property
#End Region

#Region " Metodi "
    ''' <summary>
    ''' Reads the points of the other instances. Files left by instances that are no longer
    ''' running are removed. A file that cannot be read counts no points; Update itself does not
    ''' throw, so a failure here never stands in for a licence answer.
    ''' </summary>
    Public Sub Update()
        Dim totale As Integer = 0
        Dim files() As String = New String() {}
        Try
            If Directory.Exists(mCartella) Then files = Directory.GetFiles(mCartella, "*.pts")
        Catch ex As Exception
        End Try
        For Each f As String In files
            Dim id As Integer
            If Not Integer.TryParse(Path.GetFileNameWithoutExtension(f), id) OrElse id = mId Then Continue For
            If Not inEsecuzione(id) Then
                Try
                    File.Delete(f)
                Catch ex As Exception
                End Try
                Continue For
            End If
            Dim punti As Integer
            Try
                If Integer.TryParse(File.ReadAllText(f).Trim(), punti) Then totale += punti
            Catch ex As Exception
            End Try
        Next
        mUsedPoints = totale
    End Sub

    ''' <summary>
    ''' Publishes the points this instance uses (0 when it uses none) and reads the others'.
    ''' </summary>
    Public Sub Update(ByVal punti As Integer)
        Dim f As String = Path.Combine(mCartella, mId.ToString() & ".pts")
        Try
            If punti > 0 Then
                Directory.CreateDirectory(mCartella)
                File.WriteAllText(f, punti.ToString())
            ElseIf File.Exists(f) Then
                File.Delete(f)
            End If
        Catch ex As Exception
        End Try
        Update()
    End Sub

    Private Shared Function inEsecuzione(ByVal id As Integer) As Boolean
        Try
            Return Not Process.GetProcessById(id).HasExited
        Catch ex As ArgumentException
            Return False
        End Try
    End Function
#End Region

End Class
End Namespace

' Parses one "ID: value" line into a trimmed identifier and a value stripped of apostrophes and
' spaces.
Namespace Codesys
Friend Class ID_Value
    Private mID As String
    Private mValue As String
    Private Shared mApice() As Char = {"'"c, " "c}

    Public Property Value As String
        Get
            Return mValue
        End Get
        Set(ByVal Value As String)
            mValue = Value
        End Set
    End Property
    Public Property ID As String
        Get
            Return mID
        End Get
        Set(ByVal Value As String)
            mID = Value
        End Set
    End Property
    Public Sub New(s As String)
        ' Text after a second colon is dropped; input that has no text besides colons leaves spl
        ' empty and throws.
        Dim spl As String() = s.Split(New Char() {":"c}, StringSplitOptions.RemoveEmptyEntries)
        mID = spl(0).Trim
        If spl.Length > 1 Then
            mValue = spl(1).Trim(mApice)
        Else
            mValue = String.Empty
        End If
    End Sub
End Class
End Namespace

' Builds a notification form tied to the NotificationWindow that created it and hands all text,
' image, color and display settings to Initialize; WndRemove later takes the form out of the
' open-notification list.
Imports Landador.Controlli

Partial Friend NotInheritable Class NotificationForm
    Inherits Form

    Public Sub New(ByVal notk As NotificationWindow, ByVal tmrEvtArg As Object, ByVal t As String, _
            ByVal w As Integer, ByVal titleImg As Image, ByVal bodyImg As Image, ByVal showsCloseButton As Boolean, _
            ByVal font As Font, ByVal foreColor As Color, ByVal windowColor As Color, _
            ByVal opaque As Boolean, ByVal style As NotificationShowStyle, ByVal blend As BlendFill, ByVal useTopMost As Boolean)
        MyBase.New()
        ' The owner must not be Nothing; this assert checks it only in debug builds.
        Debug.Assert(Not notk Is Nothing)
        _notificationOwner = notk
        Initialize(t, w, tmrEvtArg, titleImg, bodyImg, showsCloseButton, font, foreColor, _
            windowColor, opaque, style, blend, useTopMost)
    End Sub

    Private Sub WndRemove()
        Debug.Assert(Not _openNotifications Is Nothing)
        _openNotifications.Remove(Me)
    End Sub

End Class

' Carries one object, given only from inside the assembly through the Friend constructor, to event
' handlers that read it back through SiteUnknown.
Namespace Controlli
    Public Class IUnknownObtainedEventArgs
        Inherits EventArgs

        Private mSiteUnknown As Object

        Friend Sub New(ByVal siteUnknown As Object)
            mSiteUnknown = siteUnknown
        End Sub

        Public ReadOnly Property SiteUnknown() As Object
            Get
                Return mSiteUnknown
            End Get
        End Property
    End Class
End Namespace

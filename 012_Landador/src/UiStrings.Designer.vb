Option Strict On
Option Explicit On

'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.4.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend NotInheritable Class UiStrings

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceLock As Object

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Friend Sub New()
        MyBase.New
    End Sub

    '''<summary>
    '''  Returns the cached lock object used by this class.
    '''</summary>
    Friend Shared Function GetSyncRoot() As Object
        If Object.ReferenceEquals(resourceLock, Nothing) Then
            Dim tmp As Object = New Object
            Global.System.Threading.Interlocked.CompareExchange(resourceLock, tmp, Nothing)
        End If
        Return resourceLock
    End Function

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    Friend Shared Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            System.Threading.Monitor.Enter(GetSyncRoot())
            Try
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Global.System.Threading.Interlocked.Exchange(resourceMan, New Global.System.Resources.ResourceManager("Landador.Controlli.Resources", GetType(UiStrings).Assembly))
                End If
            Finally
                System.Threading.Monitor.Exit(GetSyncRoot())
            End Try
        End If
        Return resourceMan
    End Function

    Friend Shared Function GetCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    Friend Shared Sub SetCulture(ByVal value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub

    Friend Shared Function LocalizedString00() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString01() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString02() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString03() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString04() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString05() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString06() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString07() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString08() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString09() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString10() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString11() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString12() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString13() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString14() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString15() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString16() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString17() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString18() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString19() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString20() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString21() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString22() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString23() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString24() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString25() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString26() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString27() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString28() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString29() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString30() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString31() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString32() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString33() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString34() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString35() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString36() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString37() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString38() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString39() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString40() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString41() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString42() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString43() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString44() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString45() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString46() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString47() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString48() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString49() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString50() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString51() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString52() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString53() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString54() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString55() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString56() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString57() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString58() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString59() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend Shared Function LocalizedString60() As String
        Return GetResourceManager().GetString("", resourceCulture)
    End Function

    Friend NotInheritable Class UiResourceHolder
    End Class

End Class

' Gives typed access to bitmaps stored in the Landador.Controlli.Resource.ExpandList resources of
' this assembly. One ResourceManager is created lazily on first use and shared by every getter. A
' lock object, itself created lazily, guards that creation. The culture set through SetCulture is
' passed to every lookup. While that culture is Nothing, the manager uses the current UI culture.
Option Strict On
Option Explicit On

'''<summary>
'''  A strongly-typed resource class, for looking up localized images.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.4.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend NotInheritable Class ImageResources

    ''' <summary>
    ''' Created once by GetResourceManager and read without locking afterwards.
    ''' </summary>
    Private Shared resourceMan As Global.System.Resources.ResourceManager

    ''' <summary>
    ''' Lock for GetResourceManager; it stays Nothing until GetSyncRoot first runs.
    ''' </summary>
    Private Shared resourceLock As Object

    ''' <summary>
    ''' Culture passed to each lookup; Nothing means the thread's current UI culture is used.
    ''' </summary>
    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Friend Sub New()
        MyBase.New
    End Sub

    '''<summary>
    '''  Returns the cached lock object used by this class.
    '''</summary>
    Friend Shared Function GetSyncRoot() As Object
        ' CompareExchange stores tmp only while the field is still Nothing. If two threads race,
        ' both return the same winning object, and the losing tmp is discarded.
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
        ' Double-checked creation: the outer test skips the lock once the manager exists. The
        ' inner test stops a thread that waited on the lock from replacing the manager another
        ' thread just created.
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            System.Threading.Monitor.Enter(GetSyncRoot())
            Try
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Global.System.Threading.Interlocked.Exchange(resourceMan, New Global.System.Resources.ResourceManager("Landador.Controlli.Resource.ExpandList", GetType(ImageResources).Assembly))
                End If
            Finally
                ' Exit in Finally releases the lock even if the constructor throws. GetSyncRoot
                ' returns the same object here as it did at Enter.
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
        ' Affects later lookups only; bitmaps already returned are not reloaded.
        resourceCulture = value
    End Sub

    ''' <summary>
    ''' Fetches the stored object for the current resourceCulture and casts it to Bitmap. A missing
    ''' name gives Nothing, and an entry of another type throws InvalidCastException.
    ''' </summary>
    Friend Shared Function LocalizedImage01() As Global.System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject("", resourceCulture), Global.System.Drawing.Bitmap)
    End Function

    ''' <summary>
    ''' All fourteen getters repeat this same lookup and differ only in their names.
    ''' </summary>
    Friend Shared Function LocalizedImage02() As Global.System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject("", resourceCulture), Global.System.Drawing.Bitmap)
    End Function

    Friend Shared Function LocalizedImage03() As Global.System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject("", resourceCulture), Global.System.Drawing.Bitmap)
    End Function

    Friend Shared Function LocalizedImage04() As Global.System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject("", resourceCulture), Global.System.Drawing.Bitmap)
    End Function

    Friend Shared Function LocalizedImage05() As Global.System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject("", resourceCulture), Global.System.Drawing.Bitmap)
    End Function

    Friend Shared Function LocalizedImage06() As Global.System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject("", resourceCulture), Global.System.Drawing.Bitmap)
    End Function

    Friend Shared Function LocalizedImage07() As Global.System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject("", resourceCulture), Global.System.Drawing.Bitmap)
    End Function

    Friend Shared Function LocalizedImage08() As Global.System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject("", resourceCulture), Global.System.Drawing.Bitmap)
    End Function

    Friend Shared Function LocalizedImage09() As Global.System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject("", resourceCulture), Global.System.Drawing.Bitmap)
    End Function

    Friend Shared Function LocalizedImage10() As Global.System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject("", resourceCulture), Global.System.Drawing.Bitmap)
    End Function

    Friend Shared Function LocalizedImage11() As Global.System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject("", resourceCulture), Global.System.Drawing.Bitmap)
    End Function

    Friend Shared Function LocalizedImage12() As Global.System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject("", resourceCulture), Global.System.Drawing.Bitmap)
    End Function

    Friend Shared Function LocalizedImage13() As Global.System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject("", resourceCulture), Global.System.Drawing.Bitmap)
    End Function

    Friend Shared Function LocalizedImage14() As Global.System.Drawing.Bitmap
        Return CType(GetResourceManager().GetObject("", resourceCulture), Global.System.Drawing.Bitmap)
    End Function

    Friend NotInheritable Class ImageResourceHolder
    End Class

End Class

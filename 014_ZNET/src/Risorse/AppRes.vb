' Exposes a fixed set of image resources embedded in the assembly as typed, shared Bitmap
' properties. Every image property goes through one ResourceManager, which is built on first use
' under a lock on a shared sync object. Each lookup passes the shared Culture value. A nested
' class repeats the same resource keys as string constants, so callers can name an image without
' writing a literal. All members are Shared and nothing is per instance, so every caller in the
' process sees the same manager and the same culture.
Namespace Risorse
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    <Global.System.CodeDom.Compiler.GeneratedCode("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.7.0.0")> _
    <Global.System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)> _
    Public Class AppRes
        ''' <summary>
        ''' Stays Nothing until ResourceManager is first read. Nothing here ever resets it
        ''' afterwards, so the base name and assembly chosen at that moment hold for the rest of the
        ''' process.
        ''' </summary>
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        ''' <summary>
        ''' Lock object that guards creation of _resourceManager. It is itself created on demand by
        ''' InternalSyncObject rather than in a field initializer.
        ''' </summary>
        Private Shared _internalSyncObject As Object
        ''' <summary>
        ''' Culture handed to every GetObject call. While it is Nothing, the ResourceManager falls
        ''' back to the current thread's UI culture on each lookup.
        ''' </summary>
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo

        ''' <summary>
        ''' Returns one shared lock object for the whole class, creating it on the first read.
        ''' </summary>
        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                ' Cheap check that avoids allocating a candidate object once the field is already
                ' set.
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    ' CompareExchange stores the new Object only if the field is still Nothing. If
                    ' two threads race here, both return whichever object was stored first, so the
                    ' Monitor calls in ResourceManager always lock the same instance.
                    Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
                End If
                ' Reads the field again rather than the local candidate, so a thread that lost the
                ' race still returns the winning object.
                Return _internalSyncObject
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                ' First half of a double-checked pattern: once the manager exists, this test lets
                ' every later read skip the lock entirely.
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    ' Enter and Exit each read InternalSyncObject separately. Because that
                    ' property keeps returning the same object once it is set, the lock taken here
                    ' is the one released in Finally.
                    Global.System.Threading.Monitor.Enter(InternalSyncObject)
                    Try
                        ' Second test inside the lock. A thread that waited while another thread
                        ' created the manager sees it now and does not build a second one.
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            ' The base name ZNET.AppRes must match the embedded .resources name in
                            ' the assembly that holds AppRes. If they differ, construction still
                            ' succeeds, but the first GetObject call raises
                            ' MissingManifestResourceException.
                            Global.System.Threading.Interlocked.Exchange(Of Global.System.Resources.ResourceManager)(_resourceManager, New Global.System.Resources.ResourceManager("ZNET.AppRes", GetType(AppRes).Assembly))
                        End If
                    Finally
                        ' Sits in Finally so the lock is released even if the constructor throws.
                        ' Later callers are then not blocked and can try the creation again.
                        Global.System.Threading.Monitor.Exit(InternalSyncObject)
                    End Try
                End If
                ' After the first successful creation, every caller receives this same manager
                ' instance.
                Return _resourceManager
            End Get
        End Property

        ''' <summary>
        ''' Culture is Shared, so setting it changes the lookup for all later image reads anywhere
        ''' in the program. Setting it back to Nothing restores the fallback to the thread's UI
        ''' culture.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                ' Returns Nothing until some caller assigns a culture; nothing in this class
                ' assigns one.
                Return _resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                _resourceCulture = value
            End Set
        End Property

        ''' <summary>
        ''' Each image property follows this shape: fetch by key through the shared manager with the
        ''' current Culture, then cast. CType raises InvalidCastException if the stored object is
        ''' not a Bitmap. A key absent from the resources comes back as Nothing.
        ''' </summary>
        Public Shared ReadOnly Property CPU() As Global.System.Drawing.Bitmap
            Get
                ' Reading this property is enough to trigger creation of the manager if no other
                ' member has done so yet.
                Return CType(ResourceManager.GetObject("CPU", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        ''' The Foto_ entries use the same pattern. The key string in each GetObject call must equal
        ''' the stored resource name and the matching ResourceNames constant, or the two ways of
        ''' reaching the image stop agreeing.
        ''' </summary>
        Public Shared ReadOnly Property Foto_Z_BRIDGE() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Foto_Z_BRIDGE", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Foto_Z_LWS() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Foto_Z_LWS", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Foto_Z_RTU_FULL() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Foto_Z_RTU_FULL", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Foto_Z_RTU_LIGHT() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Foto_Z_RTU_LIGHT", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Foto_Z_TWS_64() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Foto_Z_TWS_64", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Foto_Z_TWS03() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Foto_Z_TWS03", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        ''' The Invia_ keys start with a capital letter, while the next key does not.
        ''' </summary>
        Public Shared ReadOnly Property Invia_RTU() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Invia_RTU", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        ''' The key 'invia_TWS' is lowercase at the start, unlike Invia_RTU. ResourceManager lookups
        ''' are case-sensitive unless its IgnoreCase is set, so this exact casing is needed to find
        ''' the stored resource.
        ''' </summary>
        Public Shared ReadOnly Property invia_TWS() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("invia_TWS", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        ''' Logo and LogoAbout are separate keys, each resolved independently. The property keeps no
        ''' reference to the Bitmap it returns.
        ''' </summary>
        Public Shared ReadOnly Property Logo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Logo", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property LogoAbout() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LogoAbout", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        ''' The Modulo keys are numbered with gaps; for example, 05, 08 and 09 are absent. A name
        ''' such as "Modulo" &amp; "05" has neither a property nor a constant here, so only the
        ''' numbers listed can be reached through this class.
        ''' </summary>
        Public Shared ReadOnly Property Modulo01() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo01", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo02() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo02", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo03() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo03", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo04() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo04", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo06() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo06", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo07() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo07", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        ''' This key jumps from 07 to 10. Each number maps to its own resource name with a two-digit
        ''' suffix.
        ''' </summary>
        Public Shared ReadOnly Property Modulo10() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo10", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo13() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo13", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo14() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo14", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo15() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo15", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo16", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo19() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo19", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo22() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo22", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo23() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo23", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo24", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo25() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo25", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo26() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo26", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo32", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo33() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo33", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo34() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo34", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo37() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo37", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo38() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo38", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo41() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo41", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        ''' The numbering jumps from 41 to 66 here. Zero-padding is kept only because every listed
        ''' number below 10 has a leading zero.
        ''' </summary>
        Public Shared ReadOnly Property Modulo66() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo66", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo71() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo71", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo73() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo73", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo79() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo79", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo80() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modulo80", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        ''' Resolves like the others through the shared manager. Whichever image property is read
        ''' first pays the cost of creating that manager.
        ''' </summary>
        Public Shared ReadOnly Property RTU() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RTU", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        ''' The underscore is part of the key, so RTU and RTU_IO are distinct resources.
        ''' </summary>
        Public Shared ReadOnly Property RTU_IO() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RTU_IO", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property USER() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("USER", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        ''' The three Z_ entries follow the same fetch-and-cast pattern. They close the list of
        ''' typed properties, which matches the ResourceNames constants below in both order and
        ''' spelling.
        ''' </summary>
        Public Shared ReadOnly Property Z_Download() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Z_Download", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Z_Online() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Z_Online", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Public Shared ReadOnly Property Z_Upload() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Z_Upload", _resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>
        ''' Holds each key as a compile-time constant. Callers can then pass a checked name to
        ''' ResourceManager.GetObject instead of a literal. Each constant's value equals its own
        ''' identifier.
        ''' </summary>
        Public Class ResourceNames
            ''' <summary>
            ''' Adding an image requires both a property above and a constant here with the same
            ''' string. Nothing in the class keeps the two lists in step.
            ''' </summary>
            Public Const CPU As String = "CPU"
            Public Const Foto_Z_BRIDGE As String = "Foto_Z_BRIDGE"
            Public Const Foto_Z_LWS As String = "Foto_Z_LWS"
            Public Const Foto_Z_RTU_FULL As String = "Foto_Z_RTU_FULL"
            Public Const Foto_Z_RTU_LIGHT As String = "Foto_Z_RTU_LIGHT"
            Public Const Foto_Z_TWS_64 As String = "Foto_Z_TWS_64"
            Public Const Foto_Z_TWS03 As String = "Foto_Z_TWS03"
            Public Const Invia_RTU As String = "Invia_RTU"
            ''' <summary>
            ''' The lowercase first letter is kept so the constant matches the resource key exactly.
            ''' </summary>
            Public Const invia_TWS As String = "invia_TWS"
            Public Const Logo As String = "Logo"
            Public Const LogoAbout As String = "LogoAbout"
            ''' <summary>
            ''' The Modulo constants carry the same numbering gaps as the properties, so a missing
            ''' number has no constant either.
            ''' </summary>
            Public Const Modulo01 As String = "Modulo01"
            Public Const Modulo02 As String = "Modulo02"
            Public Const Modulo03 As String = "Modulo03"
            Public Const Modulo04 As String = "Modulo04"
            Public Const Modulo06 As String = "Modulo06"
            Public Const Modulo07 As String = "Modulo07"
            Public Const Modulo10 As String = "Modulo10"
            Public Const Modulo13 As String = "Modulo13"
            Public Const Modulo14 As String = "Modulo14"
            Public Const Modulo15 As String = "Modulo15"
            Public Const Modulo16 As String = "Modulo16"
            Public Const Modulo19 As String = "Modulo19"
            Public Const Modulo22 As String = "Modulo22"
            Public Const Modulo23 As String = "Modulo23"
            Public Const Modulo24 As String = "Modulo24"
            Public Const Modulo25 As String = "Modulo25"
            Public Const Modulo26 As String = "Modulo26"
            Public Const Modulo32 As String = "Modulo32"
            Public Const Modulo33 As String = "Modulo33"
            Public Const Modulo34 As String = "Modulo34"
            Public Const Modulo37 As String = "Modulo37"
            Public Const Modulo38 As String = "Modulo38"
            Public Const Modulo41 As String = "Modulo41"
            Public Const Modulo66 As String = "Modulo66"
            Public Const Modulo71 As String = "Modulo71"
            Public Const Modulo73 As String = "Modulo73"
            Public Const Modulo79 As String = "Modulo79"
            Public Const Modulo80 As String = "Modulo80"
            ''' <summary>
            ''' The RTU constants mirror the RTU and RTU_IO properties one for one.
            ''' </summary>
            Public Const RTU As String = "RTU"
            Public Const RTU_IO As String = "RTU_IO"
            Public Const USER As String = "USER"
            Public Const Z_Download As String = "Z_Download"
            Public Const Z_Online As String = "Z_Online"
            ''' <summary>
            ''' This is the last key. There are 45 constants in total, one for each of the 45 image
            ''' properties above.
            ''' </summary>
            Public Const Z_Upload As String = "Z_Upload"
        End Class
    End Class
End Namespace

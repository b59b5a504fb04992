Option Strict On
Option Explicit On


Namespace ZNET.Testi
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class TestiReport
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.TestiReport", GetType(TestiReport).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public Shared ReadOnly Property rptAlarmTitolo() As String
            Get
                Return ResourceManager.GetString("rptAlarmTitolo", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rptCanale() As String
            Get
                Return ResourceManager.GetString("rptCanale", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rptCanali() As String
            Get
                Return ResourceManager.GetString("rptCanali", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rptDateTime() As String
            Get
                Return ResourceManager.GetString("rptDateTime", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rptEvento() As String
            Get
                Return ResourceManager.GetString("rptEvento", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rptGrafico() As String
            Get
                Return ResourceManager.GetString("rptGrafico", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rptPage() As String
            Get
                Return ResourceManager.GetString("rptPage", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rptReportCanali() As String
            Get
                Return ResourceManager.GetString("rptReportCanali", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property rptReportValori() As String
            Get
                Return ResourceManager.GetString("rptReportValori", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

Namespace Risorse
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Public Class IconeTV
    
    Private Shared resourceMan As Global.System.Resources.ResourceManager
    
    Private Shared resourceCulture As Global.System.Globalization.CultureInfo
    
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Sub New()
        MyBase.New
    End Sub
    
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.IconeTV", GetType(IconeTV).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property
    
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set
            resourceCulture = value
        End Set
    End Property
    
    Public Shared ReadOnly Property Allarme() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("Allarme", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property AllarmiEventi() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("AllarmiEventi", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property CPU() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("CPU", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property DR_Canali() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("DR_Canali", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property DR_CanaliCalcolati() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("DR_CanaliCalcolati", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property DR_Passa() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("DR_Passa", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property DR_RiepilogoAllarmi() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("DR_RiepilogoAllarmi", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property DR_Udm() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("DR_Udm", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property FunzioniAutomazione() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("FunzioniAutomazione", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property IO() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("IO", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property LogDati() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("LogDati", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property Telecontrollo() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("Telecontrollo", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property Variabili() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("Variabili", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property Variabili_IO() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("Variabili_IO", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property Variabili_PLC() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("Variabili_PLC", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property Variabili_S7() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("Variabili_S7", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property Variabili_Trend() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("Variabili_Trend", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Public Shared ReadOnly Property VarINI() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("VarINI", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
End Class
End Namespace

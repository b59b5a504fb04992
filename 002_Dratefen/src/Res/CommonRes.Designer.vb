Option Strict On
Option Explicit On

Imports System

Namespace Res
    
    '''<summary>
    '''  Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Public Class CommonRes
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("CommonRes", GetType(CommonRes).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
        '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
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
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property CompanyCopyright() As String
            Get
                Return ResourceManager.GetString("CompanyCopyright", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property CompanyEmail() As String
            Get
                Return ResourceManager.GetString("CompanyEmail", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property CompanyFullName() As String
            Get
                Return ResourceManager.GetString("CompanyFullName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property CompanyName() As String
            Get
                Return ResourceManager.GetString("CompanyName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property CompanyWEB() As String
            Get
                Return ResourceManager.GetString("CompanyWEB", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property DRFileName() As String
            Get
                Return ResourceManager.GetString("DRFileName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Public Shared ReadOnly Property IconAzienda() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconAzienda", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Public Shared ReadOnly Property IconConsole() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconConsole", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Public Shared ReadOnly Property IconDataRecorder() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconDataRecorder", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Public Shared ReadOnly Property IconEVLETIX() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconEVLETIX", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Public Shared ReadOnly Property IconModnet() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconModnet", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Public Shared ReadOnly Property IconOPCServer() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconOPCServer", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Public Shared ReadOnly Property IconTrendViewer() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconTrendViewer", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Public Shared ReadOnly Property IconWebEditor() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconWebEditor", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Public Shared ReadOnly Property IconWebFactory() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconWebFactory", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Icon simile a (Icona).
        '''</summary>
        Public Shared ReadOnly Property IconZNET() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("IconZNET", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property Info() As String
            Get
                Return ResourceManager.GetString("Info", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property LogoAboutConsole() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogoAboutConsole", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property LogoAboutDataRecorder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogoAboutDataRecorder", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property LogoAboutModnet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogoAboutModnet", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property LogoAboutOPCServer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogoAboutOPCServer", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property LogoAboutTrendViewer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogoAboutTrendViewer", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property LogoAboutWebEditor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogoAboutWebEditor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property LogoAboutZNET() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogoAboutZNET", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property LogoApplet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogoApplet", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property OPCServerCLSID() As String
            Get
                Return ResourceManager.GetString("OPCServerCLSID", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property OPCServerFileName() As String
            Get
                Return ResourceManager.GetString("OPCServerFileName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property OPCServerIOCLSID() As String
            Get
                Return ResourceManager.GetString("OPCServerIOCLSID", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property OPCServerIOFileName() As String
            Get
                Return ResourceManager.GetString("OPCServerIOFileName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property OPCServerIOName() As String
            Get
                Return ResourceManager.GetString("OPCServerIOName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property OPCServerName() As String
            Get
                Return ResourceManager.GetString("OPCServerName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property PLCName() As String
            Get
                Return ResourceManager.GetString("PLCName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property TrendViewerName() As String
            Get
                Return ResourceManager.GetString("TrendViewerName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property WebEditorEXT() As String
            Get
                Return ResourceManager.GetString("WebEditorEXT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property WebEditorName() As String
            Get
                Return ResourceManager.GetString("WebEditorName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property ZNET_AppDataFolder() As String
            Get
                Return ResourceManager.GetString("ZNET_AppDataFolder", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property ZNET_EXT() As String
            Get
                Return ResourceManager.GetString("ZNET_EXT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property ZNET_EXT_DR() As String
            Get
                Return ResourceManager.GetString("ZNET_EXT_DR", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property ZNET_ID() As String
            Get
                Return ResourceManager.GetString("ZNET_ID", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property ZNET_InstallFolder() As String
            Get
                Return ResourceManager.GetString("ZNET_InstallFolder", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property ZNET_Name() As String
            Get
                Return ResourceManager.GetString("ZNET_Name", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property ZNET_ProjectTypeName() As String
            Get
                Return ResourceManager.GetString("ZNET_ProjectTypeName", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property ZNET_Version() As String
            Get
                Return ResourceManager.GetString("ZNET_Version", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata.
        '''</summary>
        Public Shared ReadOnly Property ZNETFileName() As String
            Get
                Return ResourceManager.GetString("ZNETFileName", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

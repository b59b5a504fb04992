Option Strict On
Option Explicit On

Imports System

Namespace Res.Testi
    
    '''<summary>
    '''  Risorse fortemente tipizzate per i testi delle applicazioni Z-NET3 (cartella dei progetti),
    '''  lette come Res.Testi.X. I valori stanno in Testi.resx. Res.Testi è uno spazio dei nomi con un
    '''  modulo, non una classe, così che un file che importa sia Res sia Landador trovi ancora
    '''  Landador.Testi sotto il nome Testi.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Public Module TestiZNET3
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Res.Testi", GetType(TestiZNET3).Assembly)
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
        Public Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Progetti Z-NET3.
        '''</summary>
        Public ReadOnly Property ProgettiZNET3() As String
            Get
                Return ResourceManager.GetString("ProgettiZNET3", resourceCulture)
            End Get
        End Property
    End Module
End Namespace

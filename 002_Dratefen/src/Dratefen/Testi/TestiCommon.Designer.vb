Option Strict On
Option Explicit On

Imports System

Namespace Dratefen.Testi
    
    '''<summary>
    '''  Classe di risorse fortemente tipizzata per i testi comuni delle applicazioni Dratefen
    '''  (pulsanti, versione, aggiornamenti, invio e-mail). I valori stanno in TestiCommon.resx.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Public Class TestiCommon
        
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Dratefen.Testi.TestiCommon", GetType(TestiCommon).Assembly)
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
        '''  Cerca una stringa localizzata simile a Applicazione.
        '''</summary>
        Public Shared ReadOnly Property Applicazione() As String
            Get
                Return ResourceManager.GetString("Applicazione", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Annulla.
        '''</summary>
        Public Shared ReadOnly Property btnAnnulla() As String
            Get
                Return ResourceManager.GetString("btnAnnulla", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Applica.
        '''</summary>
        Public Shared ReadOnly Property btnApplica() As String
            Get
                Return ResourceManager.GetString("btnApplica", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Aiuto.
        '''</summary>
        Public Shared ReadOnly Property btnHelp() As String
            Get
                Return ResourceManager.GetString("btnHelp", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a OK.
        '''</summary>
        Public Shared ReadOnly Property btnOK() As String
            Get
                Return ResourceManager.GetString("btnOK", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Data/Ora.
        '''</summary>
        Public Shared ReadOnly Property DataOra() As String
            Get
                Return ResourceManager.GetString("DataOra", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Eccezione.
        '''</summary>
        Public Shared ReadOnly Property Eccezione() As String
            Get
                Return ResourceManager.GetString("Eccezione", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a L'e-mail è stata inviata..
        '''</summary>
        Public Shared ReadOnly Property EmailInviata() As String
            Get
                Return ResourceManager.GetString("EmailInviata", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a L'e-mail non è stata inviata..
        '''</summary>
        Public Shared ReadOnly Property EmailNonInviata() As String
            Get
                Return ResourceManager.GetString("EmailNonInviata", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Nome progetto non valido: usare lettere, cifre e i caratteri ammessi dal formato..
        '''</summary>
        Public Shared ReadOnly Property ErrorProjectNameFormat() As String
            Get
                Return ResourceManager.GetString("ErrorProjectNameFormat", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a La lingua è stata modificata e sarà applicata al prossimo avvio. Chiudere ora l'applicazione?.
        '''</summary>
        Public Shared ReadOnly Property LanguageEdited() As String
            Get
                Return ResourceManager.GetString("LanguageEdited", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Progetti Z-NET4.
        '''</summary>
        Public Shared ReadOnly Property ProgettiZNET() As String
            Get
                Return ResourceManager.GetString("ProgettiZNET", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Impossibile scaricare l'aggiornamento..
        '''</summary>
        Public Shared ReadOnly Property UpdateError2() As String
            Get
                Return ResourceManager.GetString("UpdateError2", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a È disponibile una nuova versione: {0}.
        '''</summary>
        Public Shared ReadOnly Property UpdateNewVersion() As String
            Get
                Return ResourceManager.GetString("UpdateNewVersion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Nessuna nuova versione disponibile..
        '''</summary>
        Public Shared ReadOnly Property UpdateNoNewVersion() As String
            Get
                Return ResourceManager.GetString("UpdateNoNewVersion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Versione installata: {0}.
        '''</summary>
        Public Shared ReadOnly Property VersioneInstallata() As String
            Get
                Return ResourceManager.GetString("VersioneInstallata", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Versione {0}.
        '''</summary>
        Public Shared ReadOnly Property VersioneZNET() As String
            Get
                Return ResourceManager.GetString("VersioneZNET", resourceCulture)
            End Get
        End Property
    End Class
End Namespace

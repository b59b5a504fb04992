Option Strict Off
Option Explicit On

Namespace TestiNs
    '''<summary>
    '''  Testi della Console (frmMainConsole), letti da Console.resx (risorsa "ZNET.Console").
    '''</summary>
    Public Class Console

        Private Shared resourceMan As Global.System.Resources.ResourceManager
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New
        End Sub

        '''<summary>
        '''  ResourceManager della tabella, creato al primo uso.
        '''</summary>
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ZNET.Console", GetType(Console).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Cultura usata per le ricerche; Nothing usa la CurrentUICulture del thread.
        '''</summary>
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Testo del pulsante che apre un file DataRecorder.
        '''</summary>
        Public Shared ReadOnly Property Apri() As String
            Get
                Return ResourceManager.GetString("Apri", resourceCulture)
            End Get
        End Property

    End Class
End Namespace

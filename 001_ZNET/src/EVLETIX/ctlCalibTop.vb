Namespace EVLETIX
''' <summary>
''' Header strip whose calibration panels are exposed as a list built once at construction.
''' </summary>
Public Class ctlCalibTop
    Dim mCtlCalibIntestazione As List(Of ctlCalibIntestazione)

    Public Sub New()
        ' La chiamata è richiesta dalla finestra di progettazione.
        InitializeComponent()
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mCtlCalibIntestazione = Landador.Utils.ControlUtils.GetControlList(Of ctlCalibIntestazione)(Me, ctlCalibIntestazione0)
    End Sub

    ''' <summary>
    ''' Returns the same list instance each time, not a copy.
    ''' </summary>
    Public ReadOnly Property CtlCalibIntestazioni As List(Of ctlCalibIntestazione)
        Get
            Return mCtlCalibIntestazione
        End Get
    End Property
End Class
End Namespace

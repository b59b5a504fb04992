Imports System.Windows.Forms

Namespace EVLETIX
''' <summary>
''' A 205-wide description, then five 165-wide measurement cells at x = 206, 371, 536, 701, 866.
''' </summary>
Public Class ctlCalibRow
    Private mMisure As List(Of ctlCalibRiga2)

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mMisure = Landador.Utils.ControlUtils.GetControlList(Of ctlCalibRiga2)(Me, ctlMisura0)
    End Sub
    Public ReadOnly Property Misure() As List(Of ctlCalibRiga2)
        Get
            Return mMisure
        End Get
    End Property
End Class
End Namespace

Namespace ZNET
''' <summary>
''' Fixed 205x75 header; equal minimum and maximum size block resizing.
''' </summary>
Public Class ctlCalibIntestazione2

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
End Namespace

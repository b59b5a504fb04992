Namespace ZNET
''' <summary>
''' Fixed 205x25 row; equal minimum and maximum size block resizing.
''' </summary>
Public Class ctlCalibRiga

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
End Namespace

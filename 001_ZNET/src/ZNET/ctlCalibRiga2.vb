Namespace ZNET
''' <summary>
''' Fixed 165x25 row of three 55-pixel labels that cannot resize.
''' </summary>
Public Class ctlCalibRiga2

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
End Namespace

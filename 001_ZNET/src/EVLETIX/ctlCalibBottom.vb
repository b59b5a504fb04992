' User control that builds its button list once at construction, exposes that list read-only, and
' reports clicks on btn0 to btn4 as its own TextChanged event.
Imports System.Windows.Forms

Namespace EVLETIX
Public Class ctlCalibBottom
    Private mButtons As List(Of Button)

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mButtons = Landador.Utils.ControlUtils.GetControlList(Of Button)(Me, btn0)
    End Sub
    Public ReadOnly Property Buttons() As List(Of Button)
        Get
            Return mButtons
        End Get
    End Property

    Private Sub btn0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn0.Click, btn1.Click, btn2.Click, btn3.Click, btn4.Click
        ' The sender is dropped here, so listeners cannot tell which button was clicked.
        Me.OnTextChanged(e)
    End Sub

End Class
End Namespace

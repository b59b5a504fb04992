' Checkbox whose caption follows its state, reading ON when checked and OFF otherwise.
Imports System.Windows.Forms
Imports System.Windows

Public Class CheckBoxONOFF
    Inherits CheckBox

    Protected Overrides Sub OnCheckedChanged(ByVal e As System.EventArgs)
        MyBase.OnCheckedChanged(e)
        If Checked Then
            Me.Text = "ON"
        Else
            Me.Text = "OFF"
        End If
    End Sub

End Class

''' <summary>
''' Adapts a CheckBox so that it is displayed as a drop down button
''' </summary>
Partial Friend NotInheritable Class CheckBoxDropDownAdapter
    Implements Landador.Controlli.IDropDownDisplayAdapter

    Public Sub New(ByVal checkBox As System.Windows.Forms.CheckBox)
        Debug.Assert(Not (checkBox Is Nothing))
        _checkBox = checkBox
        ' Button appearance with centred text makes the check box draw as a toggle button.
        checkBox.Appearance = System.Windows.Forms.Appearance.Button
        checkBox.TextAlign = ContentAlignment.MiddleCenter
    End Sub

End Class

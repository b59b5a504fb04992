' Serves as the owner control's drop-down editor service; the constructor stores the owner, and
' the modal loop pumps messages until the drop-down form hides.
Imports System.Windows.Forms.Design

Partial Friend NotInheritable Class DropDownEditorService
    Implements IServiceProvider, IWindowsFormsEditorService

    Public Sub New(ByVal owner As Control)
        Debug.Assert(Not owner Is Nothing)
        _owner = owner
    End Sub

    'Keeps processing messages while the drop-down is visible
    Private Sub DoModalLoop()
        Debug.Assert(Not _dropDownForm Is Nothing)
        While _dropDownForm.Visible
            Application.DoEvents()
            ' Waits up to 5 ms between passes so the loop does not spin continuously.
            MsgWaitForMultipleObjects(1, IntPtr.Zero, 1, 5, 255)
        End While
    End Sub

End Class

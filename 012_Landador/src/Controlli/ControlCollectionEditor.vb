Imports System.ComponentModel

Namespace Controlli
''' <summary>
''' Modal editor for a ControlCollection property. The dialog works on a copy of the list.
''' </summary>
Public Class ControlCollectionEditor
    Inherits System.Drawing.Design.UITypeEditor

    Public Overloads Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
        Return System.Drawing.Design.UITypeEditorEditStyle.Modal
    End Function

    Public Overloads Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
        ' Without a context, provider or editor service, the base EditValue returns the value
        ' unchanged.
        If Not context Is Nothing AndAlso Not provider Is Nothing Then
            ' Request an edit through the use of a modal dialog that is
            ' launched by the IWindowsFormsEditorService
            Dim editorService As System.Windows.Forms.Design.IWindowsFormsEditorService = CType( _
              provider.GetService(GetType(System.Windows.Forms.Design.IWindowsFormsEditorService)),  _
              System.Windows.Forms.Design.IWindowsFormsEditorService)

            ' Verify that an instance of the IWindowsFormsEditorService
            ' exists
            If Not editorService Is Nothing Then
                ' Create the modal dialog instance
                Dim CollectionCopyEditorDialog As ControlCollectionEditorDialog

                Dim newValue As ControlCollection = Nothing
                ' context.Instance must be a ControlArray, otherwise CType throws.
                CollectionCopyEditorDialog = New ControlCollectionEditorDialog(CType(context.Instance, ControlArray))
                ' Editing a clone keeps the original intact on cancel. Returning a new instance
                ' lets the grid see a change.
                CollectionCopyEditorDialog.ControlList = CType(value, ControlCollection).Clone()

                ' Launch the modal dialog through ShowDialog
                If editorService.ShowDialog(CollectionCopyEditorDialog) = System.Windows.Forms.DialogResult.OK Then
                    ' the dialog returns an OK                
                    newValue = CollectionCopyEditorDialog.ControlList
                End If

                ' Prevents a resource leak by disposing the dialog
                CollectionCopyEditorDialog.Dispose()

                ' Nothing only when the dialog did not return OK.
                If Not newValue Is Nothing Then
                    Return newValue
                End If
            End If
        End If

        ' If the dialog was canceled no changes are made
        Return MyBase.EditValue(context, provider, value)
    End Function
End Class
End Namespace

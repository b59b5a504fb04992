' Supplies a drop-down property editor that shows a numeric keypad control beneath the property
' being edited. EditValue stores the current value in the shared mValue field and loads it into
' the keypad. DropDownControl then waits until the keypad's SendKey handler closes the drop-down,
' and whatever mValue holds at that point is returned.
Imports System.Drawing.Design
Imports System.Windows.Forms
Imports System.Windows.Forms.Design
Imports System.Drawing.Text

Namespace Controlli.VK
    Public Class NumPad2Editor
        Inherits UITypeEditor
        Dim edSvc As IWindowsFormsEditorService
        ''' <summary>
        ''' Created on the first edit and reused afterwards; WithEvents routes its SendKey events to
        ''' p_Keypressed.
        ''' </summary>
        WithEvents mKC As NumPadControl2
        Dim mValue As Object
        Public Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
            mValue = value
            'Viene recuperato l'editor dalla collezione dei servizi
            edSvc = CType(provider.GetService(GetType(IWindowsFormsEditorService)), IWindowsFormsEditorService)
            'Se l'editor è disponibile viene mostrato il tastierino, altrimenti viene restituito il valore originale
            If (edSvc IsNot Nothing) Then
                If mKC Is Nothing Then
                    mKC = New NumPadControl2
                End If
                mKC.Value = CStr(value)
                edSvc.DropDownControl(mKC)
            Else
                Return value
            End If
            ' Still the original value after Escape, or the keypad's text after Enter.
            Return mValue
        End Function
        Public Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As UITypeEditorEditStyle
            'Indica che l'editor è un editor a discesa
            Return UITypeEditorEditStyle.DropDown
        End Function
        Public Property Value() As Object
            Get
                Return mValue
            End Get
            Set(ByVal value As Object)
                mValue = value
            End Set
        End Property
        Private Sub p_Keypressed(ByVal key As Keys) Handles mKC.SendKey
            Select Case key
                ' Escape leaves mValue as EditValue set it, discarding the keypad input.
                Case Keys.Escape
                    edSvc.CloseDropDown()
                Case Keys.Enter
                    mValue = mKC.Value
                    edSvc.CloseDropDown()
            End Select
        End Sub
    End Class
End Namespace

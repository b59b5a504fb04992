' Two modal property-grid editors, one for the single Variabile and one for the VariableCollection
' of the selected ObjectBase. Each reads the current value from context.Instance rather than from
' the value argument, and puts a new empty object in its place when it is Nothing. It passes that
' object, with the instance's Tipo, to a dialog, and returns the dialog's result on OK and the
' starting object otherwise.
Imports System.ComponentModel
Imports System.Drawing.Design

Namespace ZNET.HTML
    ''' <summary>
    ''' Editor Variabili Emulatore
    ''' </summary>
    ''' <remarks></remarks>
    Public Class EditorVariabile
        Inherits UITypeEditor

        Public Overloads Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
            Return UITypeEditorEditStyle.Modal
        End Function


        Public Overloads Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
            ' context.Instance must be an ObjectBase, or the cast throws.
            Dim v As Variabile = CType(context.Instance, ObjectBase).Variabile

            If v Is Nothing Then v = New Variabile

            Dim vf As New frmVar1(v, CType(context.Instance, ObjectBase).Tipo)
            vf.Text = "Editor Variabile"

            If vf.ShowDialog = Windows.Forms.DialogResult.OK Then
                Return vf.Variabile
            Else
                ' When the property was Nothing, this is the new empty Variabile made above, not
                ' Nothing.
                Return v
            End If
        End Function
    End Class

    ''' <summary>
    ''' Editor delle variabili dell'Emulatore
    ''' </summary>
    ''' <remarks></remarks>
    Public Class EditorVariabili
        Inherits UITypeEditor

        Public Overloads Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
            Return UITypeEditorEditStyle.Modal
        End Function


        Public Overloads Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
            Dim variabili As VariableCollection = CType(context.Instance, ObjectBase).Variabili

            If variabili Is Nothing Then variabili = New VariableCollection

            Dim gt As New frmVarN(variabili, CType(context.Instance, ObjectBase).Tipo)
            gt.Text = "Editor Variabili"

            If gt.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only on OK is the host told through OnComponentChanging that a change is coming,
                ' before the dialog's collection is returned.
                context.OnComponentChanging()
                Return gt.Variabili
            Else
                Return variabili
            End If
        End Function

    End Class
End Namespace

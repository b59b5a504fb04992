Imports System.Drawing.Design
Imports System.Windows.Forms.Design
Imports System.ComponentModel

Namespace ZNET.HTML
    ''' <summary>
    ''' Editor del separatore di pagine
    ''' </summary>
    ''' <remarks></remarks>
    Public Class PageImageEditor
        Inherits UITypeEditor

        ''' <summary>
        ''' Modal style makes the property grid show a button that opens the selection dialog.
        ''' </summary>
        Public Overloads Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
            Return UITypeEditorEditStyle.Modal
        End Function


        ''' <summary>
        ''' Whatever frmSelImage leaves in immagine is returned after the dialog closes, whatever
        ''' button closed it. context.Instance must be a Page, or the cast throws.
        ''' </summary>
        Public Overloads Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
            Dim impo As String = CType(context.Instance, Page).Image
            Dim pae As New frmSelImage(impo)
            Call pae.ShowDialog()
            Return pae.immagine
        End Function
    End Class

    ''' <summary>
    ''' Editor per le immagini del jIMAGE
    ''' </summary>
    ''' <remarks></remarks>
    Public Class jImageImageEditor
        Inherits UITypeEditor

        Public Overloads Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
            Return UITypeEditorEditStyle.Modal
        End Function


        ''' <summary>
        ''' Same flow as the page editor, but context.Instance must be a jImage. The value in
        ''' immagine is returned however the dialog closed.
        ''' </summary>
        Public Overloads Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
            Dim impo As String = CType(context.Instance, jImage).Image
            Dim pae As New frmSelImage(impo)
            Call pae.ShowDialog()
            Return pae.immagine
        End Function
    End Class

    Public Class jMultiImageEditor
        Inherits UITypeEditor

        Public Overloads Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
            Return UITypeEditorEditStyle.Modal
        End Function


        Public Overloads Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
            Dim jmulti As jMultiImage = CType(context.Instance, jMultiImage)
            Dim ps As New frmSelMultiImages(jmulti, True)

            ' Only OK raises OnComponentChanging and returns the edited image list. Any other
            ' result hands back the object's current Images unchanged.
            If ps.ShowDialog = Windows.Forms.DialogResult.OK Then
                context.OnComponentChanging()
                Return ps.Impostazioni.Images
            Else
                Return jmulti.Images
            End If
        End Function
    End Class
End Namespace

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
        ''' Whatever frmSelImage leaves in immagine, whatever button closed it, goes through the setter of
        ''' a spare Page, which copies a chosen file into Images, and the name the property then holds is
        ''' returned: Mono's PropertyGrid raises PropertyValueChanged only when it reads back the value
        ''' it set. context.Instance must be a Page, or the cast throws.
        ''' </summary>
        Public Overloads Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
            Dim impo As String = CType(context.Instance, Page).Image
            Dim pae As New frmSelImage(impo)
            Call pae.ShowDialog()
            Return New Page() With {.Image = pae.immagine}.Image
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
        ''' Same flow as the page editor, through a spare jImage, but context.Instance must be a jImage.
        ''' </summary>
        Public Overloads Overrides Function EditValue(ByVal context As System.ComponentModel.ITypeDescriptorContext, ByVal provider As System.IServiceProvider, ByVal value As Object) As Object
            Dim impo As String = CType(context.Instance, jImage).Image
            Dim pae As New frmSelImage(impo)
            Call pae.ShowDialog()
            Return New jImage() With {.Image = pae.immagine}.Image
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

            ' Only OK raises OnComponentChanging and returns the edited images, in a new list: the
            ' dialog filled the object's own list in place, and Mono's PropertyGrid raises no change
            ' for the list it already holds. Any other result hands back the object's current Images.
            If ps.ShowDialog = Windows.Forms.DialogResult.OK Then
                context.OnComponentChanging()
                Dim immagini As New jMultiImage.ValoreImmagineList
                For Each v As jMultiImage.ValoreImmagine In ps.Impostazioni.Images
                    immagini.Add(v)
                Next
                Return immagini
            Else
                Return jmulti.Images
            End If
        End Function
    End Class
End Namespace

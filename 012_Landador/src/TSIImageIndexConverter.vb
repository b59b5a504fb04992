''' <summary>
''' Fornisce valori codificati per l'ImageIndex, a seconda dell'ImageList associata all'elemento
''' </summary>
''' <remarks></remarks>
Public Class TSIImageIndexConverter
    Inherits System.Windows.Forms.ImageIndexConverter

#Region "Public methods"

    ''' <summary>
    ''' Lists every index of the owning ToolStrip's ImageList, then -1 for "no image". With 3 images
    ''' the list is 0, 1, 2, -1. It is empty when the instance is not a ToolStripItem or its owner
    ''' has no ImageList.
    ''' </summary>
    Public Overrides Function GetStandardValues(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.ComponentModel.TypeConverter.StandardValuesCollection
        Dim templist As New ArrayList()
        Dim assocImages As ImageList = Nothing

        If context.Instance IsNot Nothing Then
            If TypeOf (context.Instance) Is ToolStripItem Then
                Dim item As ToolStripItem = DirectCast(context.Instance, ToolStripItem)
                assocImages = item.Owner.ImageList
            End If

            If assocImages IsNot Nothing Then
                For nImage As Integer = 0 To assocImages.Images.Count - 1
                    templist.Add(nImage)
                Next

                'Add -1 option...
                templist.Add(-1)
            End If

        End If

        Return New StandardValuesCollection(templist)
    End Function

    ''' <summary>
    ''' Returns True whenever there is an instance, even if GetStandardValues would then give an
    ''' empty list.
    ''' </summary>
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        If context.Instance IsNot Nothing Then
            Return True
        End If
        Return False
    End Function


#End Region

End Class

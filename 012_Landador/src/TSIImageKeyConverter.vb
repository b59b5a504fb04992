''' <summary>
''' Fornisce valori codificati per l'ImageKey, a seconda dell'ImageList associata all'elemento
''' </summary>
''' <remarks></remarks>
Public Class TSIImageKeyConverter
    Inherits System.Windows.Forms.ImageKeyConverter

#Region "Public methods"

    ''' <summary>
    ''' Lists the keys of the owning ToolStrip's ImageList in collection order, then String.Empty.
    ''' For keys "open" and "save" the list is "open", "save", "". It is empty for non-ToolStripItem
    ''' instances or a missing ImageList.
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
                templist.AddRange(assocImages.Images.Keys)
                templist.Add(String.Empty) 'cioè "vuoto"
            End If

        End If

        Return New StandardValuesCollection(templist)
    End Function

    ''' <summary>
    ''' Returns True for any non-null instance, including items whose owner has no ImageList.
    ''' </summary>
    Public Overrides Function GetStandardValuesSupported(ByVal context As System.ComponentModel.ITypeDescriptorContext) As Boolean
        If context.Instance IsNot Nothing Then
            Return True
        End If
        Return False
    End Function


#End Region

End Class

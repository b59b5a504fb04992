Namespace Controlli.Drawing

    ''' <summary>
    ''' Aiuti di disegno per le liste di immagini (la stessa funzione stava in ZNET frmMain).
    ''' </summary>
    Public NotInheritable Class GDIUtil

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Aggiunge l'icona alla lista con la chiave data, alla dimensione della lista (il
        ''' costruttore Icon(Icon, Size) sceglie l'immagine più vicina). Icona o lista Nothing sono
        ''' ignorate.
        ''' </summary>
        Public Shared Sub AddIconToImageList(ByVal il As ImageList, ByVal key As String, ByVal icon As System.Drawing.Icon)
            If icon Is Nothing OrElse il Is Nothing Then Exit Sub
            il.Images.Add(key, New System.Drawing.Icon(icon, il.ImageSize))
        End Sub

    End Class

End Namespace

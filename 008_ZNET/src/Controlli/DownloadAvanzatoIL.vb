' Registers six 16-pixel, 32-bit icons in the inherited image list, each under a string key.
Imports Landador.Controlli

Namespace Controlli
Public Class DownloadAvanzatoIL
    Inherits ImageListBase

    Protected Overrides Sub Initialize()
        ' These settings come before AddIcon because changing ColorDepth or ImageSize on a
        ' WinForms ImageList discards images already added.
        Me.ImageList.ColorDepth = ColorDepth.Depth32Bit
        Me.ImageList.ImageSize = New Size(16, 16)

        Me.AddIcon("Documento", Icons.Text_02)
        Me.AddIcon("Cartella", Icons.FolderClosed_01)
        Me.AddIcon("NuovaCartella", Icons.FolderNew_02)
        Me.AddIcon("Refresh", Icons.Refresh_01)
        Me.AddIcon("Cancella", Icons.Delete_02)
        Me.AddIcon("Link", Risorse.IconeApp.Link)
    End Sub
End Class
End Namespace

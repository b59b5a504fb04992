' Builds a named image list of 16x16, 32-bit-colour icons that Initialize fills; the string keys
' are the names used to look each icon up.
Imports Landador.Controlli
Imports ZNET.Config
Public Class DownloadAvanzatoIL
	Inherits ImageListBase

	Protected Overloads Overrides Sub Initialize()
		ImageList.ColorDepth = ColorDepth.Depth32Bit
		ImageList.ImageSize = New Size(16, 16)

		AddIcon("Documento", Icons.Text_02)
		AddIcon("Cartella", Icons.FolderClosed_01)
		AddIcon("NuovaCartella", Icons.FolderNew_02)
		AddIcon("Refresh", Icons.Refresh_01)
		AddIcon("Cancella", Icons.Delete_02)
	End Sub
End Class

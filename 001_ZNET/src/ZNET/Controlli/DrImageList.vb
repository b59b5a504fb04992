' Fills an image list with named 16x16 icons by overriding the Initialize hook of ImageListDiv.
' The image format is set first, and then each AddIcon call pairs a text key with a bitmap. Almost
' every bitmap comes from the Icons resource set. The keys are literal strings, so any caller that
' looks up an icon must use the same spelling.
Imports ZNET.Controlli

Namespace ZNET.Controlli
Friend Class DrImageList
    Inherits ImageListDiv


    ''' <summary>
    ''' Sets the list's size, colour depth and transparency before adding any icon, so every image
    ''' goes in under those settings.
    ''' </summary>
    Protected Overrides Sub Initialize()
        ' Images are scaled to this 16x16 size as they are inserted, and 32-bit depth keeps the
        ' icons' alpha channel.
        ImageList.ImageSize = New Size(16, 16)
        ImageList.ColorDepth = ColorDepth.Depth32Bit
        ImageList.TransparentColor = Color.Transparent

        AddIcon("New", Icons.New_01)
        AddIcon("Open", Icons.Open_01)
        AddIcon("Save", Icons.Save_09)
        AddIcon("SaveAll", Icons.Save_10)
        AddIcon("SaveAs", Icons.Save_06)
        AddIcon("Close", Icons.Close_01)
        AddIcon("Cut", Icons.Cut_02)
        AddIcon("Copy", Icons.Copy_04)
        AddIcon("Paste", Icons.Paste_03)
        AddIcon("Clipboard", Icons.Clipboard_01)

        AddIcon("Property", Icons.Property_01)
        AddIcon("HelpYellow", Icons.Help_06)
        AddIcon("HelpBlue", Icons.Help_07)

        AddIcon("Exit", Icons.Exit_01)

        AddIcon("DeleteBlack", Icons.Delete_01)
        AddIcon("DeleteRed", Icons.Delete_02)

        AddIcon("Info", Icons.Info_01)

        AddIcon("Back", Icons.Back_02)
        AddIcon("Forward", Icons.Forward_02)
        AddIcon("BackRed", Icons.Back_03)
        AddIcon("ForwardRed", Icons.Forward_03)

        AddIcon("Connect", Icons.Connect_01)
        AddIcon("Disconnect", Icons.Connect_02)

        ' Find_01 and Find_02 share one bitmap, as do Connect/Connect2 and Disconnect/Disonnect2,
        ' so different keys can return an identical image.
        AddIcon("Find_01", Icons.Search_01)
        AddIcon("Find_02", Icons.Search_01)
        AddIcon("Find_03", Icons.Binocolo_02)

        AddIcon("Refresh", Icons.Refresh_01)

        AddIcon("Options_01", Icons.Options_01)
        AddIcon("Options_02", Icons.Options_02)

        AddIcon("Settings_01", Icons.Settings_01)
        AddIcon("Settings_02", Icons.Settings_02)

        AddIcon("Redo", Icons.Redo_01)
        AddIcon("Undo", Icons.Undo_01)

        AddIcon("Network", Icons.Network_02)
        AddIcon("Device", Icons.Device_01)
        AddIcon("Memory", Icons.Memory_01)

        AddIcon("Connect2", Icons.Connect_01)
        AddIcon("Disonnect2", Icons.Connect_02)

        AddIcon("Info", Icons.Info_01)

        ' Plain coloured squares in blue, green, red and yellow, keyed by state words rather than
        ' by what they picture.
        AddIcon("Disconnesso", Icons.Quadrato_Blu)
        AddIcon("Connesso", Icons.Quadrato_Verde)
        AddIcon("Errore", Icons.Quadrato_Rosso)
        AddIcon("Indefinito", Icons.Quadrato_Giallo)

        AddIcon("Play", Icons.Play_02)
        AddIcon("Pause", Icons.Pause_02)
        AddIcon("Stop", Icons.Stop_02)

        ' This is the only entry taken from Res.CommonRes instead of Icons.
        AddIcon("IconaDR", Res.CommonRes.IconDataRecorder)

        AddIcon("Group", Icons.Group_01)
        AddIcon("Grid", Icons.Select_Grid_01)
        AddIcon("Chart", Icons.Chart_02)

        AddIcon("USB", Icons.USB_02)

        AddIcon("Report", Icons.Printer_19)


        AddIcon("Down", Icons.Down_05)
        AddIcon("Up", Icons.Up_05)
        AddIcon("Left", Icons.Left_01)
        AddIcon("Right", Icons.Right_04)
        AddIcon("Scheduler", Icons.Calendar_05)


    End Sub
End Class
End Namespace

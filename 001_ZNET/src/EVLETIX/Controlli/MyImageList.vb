' Builds the shared 16x16, 32-bit icon set that the application's toolbars draw from. The base
' class calls Initialize while it is being constructed, so every item is already in the list once
' construction finishes. Each entry is added under a string key, and its index follows the order
' of the calls below.
Imports TD.SandBar

Namespace EVLETIX.Controlli
Friend Class MyImageList
    Inherits ImageListDiv

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Runs from the base constructor, before this class's own constructor body. Size and depth are
    ''' set first because AddIcon scales each icon to the list's current ImageSize.
    ''' </summary>
    Protected Overrides Sub Initialize()
        With ImageList
            .ImageSize = New Size(16, 16)
            .ColorDepth = ColorDepth.Depth32Bit
            .TransparentColor = Color.Transparent

            ' Indexes follow insertion order, so New is index 0 and Open is index 1. Inserting a
            ' line here shifts the index of every later entry, but lookups by key are unaffected.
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

            ' Some source icons appear under more than one key, such as Search_01 for Find_01 and
            ' Find_02, and Connect_01 for Connect and Connect2; each key gets its own entry in the
            ' list.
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
            ' Four coloured squares, keyed by state name: blue, green, red and yellow.
            AddIcon("Disconnesso", Icons.Quadrato_Blu)
            AddIcon("Connesso", Icons.Quadrato_Verde)
            AddIcon("Errore", Icons.Quadrato_Rosso)
            AddIcon("Indefinito", Icons.Quadrato_Giallo)

            AddIcon("Play", Icons.Play_02)
            AddIcon("Pause", Icons.Pause_02)
            AddIcon("Stop", Icons.Stop_02)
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
        End With
    End Sub

End Class
End Namespace

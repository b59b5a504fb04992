' Builds one shared set of small icons under string keys and hands them to WinForms controls.
' Initialize sets the format of the inherited ImageList and then fills it through AddIcon.
' SetImageList attaches or detaches the whole list on a control, and SetImageKeyTSI copies one
' image, looked up by key, onto a menu or toolbar item. Both lookups only find keys that
' Initialize has already added.
Imports Landador.Controlli

Namespace Dratefen.Controlli
Public Class ZnetImageList
    Inherits Landador.Controlli.ImageListBase

    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub Initialize()
        ' The size and colour depth are set before any AddIcon call, so every image enters the
        ' list in this format rather than at its resource size.
        Me.ImageList.ImageSize = New Size(16, 16)
        Me.ImageList.ColorDepth = ColorDepth.Depth32Bit
        ' With 32-bit depth the alpha channel carries transparency, so no single colour is keyed
        ' out of the images.
        Me.ImageList.TransparentColor = Color.Transparent

        ' The string keys are what callers pass to SetImageKeyTSI or an ImageKey property, so
        ' renaming one breaks every lookup that uses it.
        AddIcon("New", Icons.New_01)
        AddIcon("Open", Icons.Open_01)
        AddIcon("Save", Icons.Save_01)
        AddIcon("SaveAll", Icons.Save_02)
        AddIcon("SaveAs", Icons.Save_06)
        AddIcon("Cut", Icons.Cut_02)
        AddIcon("Paste", Icons.Paste_01)
        AddIcon("Help", Icons.Help_06)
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
        AddIcon("Close", Icons.Close_02)
        AddIcon("Clipboard", Icons.Clipboard_01)
        ' Several keys share one resource, as here and with Options and Options_02, so either key
        ' of a pair shows the same picture.
        AddIcon("Find_01", Icons.Search_01)
        AddIcon("Find_02", Icons.Search_01)
        AddIcon("Find_03", Icons.Binocolo_02)
        AddIcon("Refresh", Icons.Refresh_01)
        AddIcon("Alto", IconeApp.Alto)
        AddIcon("Basso", IconeApp.Basso)
        AddIcon("Sinistra", IconeApp.Sinistra)
        AddIcon("Dispositivo", IconeApp.Dispositivo)
        AddIcon("Movicon", IconeApp.Movicon)
        AddIcon("OPCServer", Res.CommonRes.IconOPCServer)
        AddIcon("DataRecorder", Res.CommonRes.IconDataRecorder)
        AddIcon("HtmlEditor", Res.CommonRes.IconWebFactory)
        AddIcon("IconaApp", Res.CommonRes.IconZNET)
        AddIcon("Compila", Icons.Build_03)
        AddIcon("Download", Icons.Download_01)
        AddIcon("Copy", Icons.Copy_01)
        AddIcon("Print_Preview", Icons.Print_Preview_01)
        AddIcon("Print", Icons.Printer_01)
        AddIcon("Property", Icons.Property_01)
        AddIcon("Plus", Icons.Plus_01)
        AddIcon("Minus", Icons.Minus_01)
        AddIcon("Wizard", Icons.Wizard_01)
        AddIcon("Options", Icons.Options_02)
        AddIcon("Down", Icons.Down_05)
        AddIcon("Up", Icons.Up_05)
        AddIcon("Left", Icons.Left_01)
        AddIcon("Right", Icons.Right_04)
        AddIcon("OPCServerIO", Res.CommonRes.IconModnet)
        AddIcon("Zip", Icons.Box_02)
        AddIcon("TrendViewer", Res.CommonRes.IconTrendViewer)
        AddIcon("Codesys", IconeApp.Codesys)
        AddIcon("Straton", IconeApp.Straton)
        AddIcon("Import", IconeApp.Import)
        AddIcon("Export", IconeApp.Export)
        AddIcon("Stampa", Icons.Printer_02)
        AddIcon("PrinterSetup", Icons.Print_Setup_01)
        AddIcon("Settings_01", Icons.Settings_01)
        AddIcon("Settings_02", Icons.Settings_02)
        AddIcon("Options_01", Icons.Options_01)
        AddIcon("Options_02", Icons.Options_02)
        AddIcon("HelpBlue", Icons.Help_07)
        AddIcon("Play", Icons.Play_02)
        AddIcon("Pause", Icons.Pause_02)
        AddIcon("Stop", Icons.Stop_02)
        ' IconaDR gives a second key to the DataRecorder image.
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
        AddIcon("Calibration", Icons.Tools_05)
        AddIcon("Canali", Icons.Canali)
    End Sub

    ''' <summary>
    ''' True gives the control this component's image list, False takes it away. Menus, tool and
    ''' status strips, buttons and labels take a list; other controls are left as they are.
    ''' </summary>
    Public Sub SetImageList(ByVal ctrl As System.Windows.Forms.Control, ByVal val As Boolean)
        ' Starting from Nothing means a False argument assigns Nothing and clears any list the
        ' control already holds.
        Dim il As ImageList = Nothing
        If val Then il = Me.ImageList
        ' MenuStrip and StatusStrip derive from ToolStrip and Button, CheckBox and RadioButton
        ' from ButtonBase, so each branch covers a whole family. A control of any other type falls
        ' through with no change and no error.
        If TypeOf ctrl Is ToolStrip Then
            CType(ctrl, ToolStrip).ImageList = il
        ElseIf TypeOf ctrl Is ButtonBase Then
            CType(ctrl, ButtonBase).ImageList = il
        ElseIf TypeOf ctrl Is Label Then
            CType(ctrl, Label).ImageList = il
        End If
    End Sub

    ''' <summary>
    ''' Shows the image added under key on a menu or toolbar item. The image is set on the item
    ''' itself, so items of drop-down menus, whose owner holds no list, show it too. An empty or
    ''' unknown key leaves the item without an image.
    ''' </summary>
    Public Sub SetImageKeyTSI(ByVal item As ToolStripItem, ByVal key As String)
        ' Returning early leaves item.Image as it was, so an image set earlier stays on the item.
        If String.IsNullOrEmpty(key) OrElse Not Me.ImageList.Images.ContainsKey(key) Then Return
        ' The image returned is the list's 16x16 copy, not the original resource.
        item.Image = Me.ImageList.Images(key)
    End Sub

End Class
End Namespace

Imports Landador.Utility
Imports Landador.Controlli.Drawing


Namespace Controlli

#Region "GeneralEnums"

    ''' <summary>
    ''' None means no box is drawn at all, which differs from Unchecked. Members take 0 to 3 from
    ''' their order, so inserting one shifts every stored value after it.
    ''' </summary>
    Public Enum CheckedState
        ''' <summary>
        ''' No checkbox should be drawn
        ''' </summary>
        None

        ''' <summary>
        ''' Not checked
        ''' </summary>
        [Unchecked]

        ''' <summary>
        ''' Check box checked. Implies the boolean value <see cref="CheckBox.Checked"/> is true
        ''' </summary>
        [Checked]

        ''' <summary>
        ''' Partly checked. Applies only to <see cref="CheckBox.ThreeState"/> CheckBox
        ''' </summary>
        Indeterminate
    End Enum

#End Region

#Region "Image draw modes"

    ''' <summary>
    ''' Indicates how icons/images/thumbnails/pictures de need to be drawn
    ''' </summary>
    Public Enum ImageStyle
        ''' <summary>
        ''' The image is drawn at original size.
        ''' </summary>
        Normal
        ''' <summary>
        ''' The image is stretched to the bounds of the <see cref="System.Windows.Forms.Control.Paint">paint event</see>.
        ''' </summary>
        Stretch
    End Enum

    ''' <summary>
    ''' Indicates how icons/images/thumbnails/pictures de need to be drawn
    ''' </summary>
    Public Enum ImageDrawMode
        ''' <summary>
        ''' Default draw mode
        ''' </summary>
        Normal
        ''' <summary>
        ''' Grayscale mode
        ''' </summary>
        BWToColor
    End Enum

    ''' <summary>
    ''' Indicates how an image button sizes itself or its image
    ''' </summary>
    <LocalizedDescription("ImageButtonSizeMode")> _
    Public Enum ImageButtonSizeMode
        ''' <summary>
        ''' The button is sized to fit its image
        ''' </summary>
        <LocalizedDescription("ImageButtonSizeMode.AutoSize")> _
        AutoSize = 1
        ''' <summary>
        ''' The image is stretched to the bounds of the button
        ''' </summary>
        <LocalizedDescription("ImageButtonSizeMode.StretchImage")> _
        StretchImage = 2
    End Enum

#End Region

End Namespace

#Region "NotifyIconShow & NotifyControl core enums"

Namespace Controlli

    ''' <summary>
    ''' Contains constants that determine how a tooltip transitions on and off the screen. Used in the <see cref="NotifyIcon.ShowBalloonTip"></see> method.
    ''' </summary>
    ''' <remarks></remarks>
    <LocalizedDescription("NotificationShowStyle")> _
    Public Enum NotificationShowStyle
        ''' <summary>
        ''' The tooltip slides into its position on the screen.  
        ''' </summary>
        ''' <remarks></remarks>
        <LocalizedDescription("NotificationShowStyle.Slide")> _
        Slide
        ''' <summary>
        ''' The tooltip fades into view.
        ''' </summary>
        ''' <remarks></remarks>
        <LocalizedDescription("NotificationShowStyle.Fade")> _
        Fade
        ''' <summary>
        ''' The tooltip is shown immeadiately with no transition effect.
        ''' </summary>
        <LocalizedDescription("NotificationShowStyle.Immediately")> _
        Immediately
    End Enum

    ''' <summary>
    ''' When the tooltip has closed, you can open a location
    ''' </summary>
    ''' <remarks></remarks>
    <LocalizedDescription("NotificationClosedReason")> _
    Public Enum NotificationClosedReason
        ''' <summary>
        ''' Closed because the user clicked in the tooltip window.
        ''' </summary>
        ''' <remarks></remarks>
        <LocalizedDescription("NotificationClosedReason.WindowClicked")> _
        WindowClicked
        ''' <summary>
        ''' Closed because the user clicked the close button.
        ''' </summary>
        ''' <remarks></remarks>
        <LocalizedDescription("NotificationClosedReason.CloseClicked")> _
        CloseClicked
        ''' <summary>
        ''' Closed because the message Timeout has occurred.
        ''' </summary>
        ''' <remarks></remarks>
        <LocalizedDescription("NotificationClosedReason.TimedOut")> _
        TimedOut
        ''' <summary>
        ''' Closed because Close has been called on the NotifyIcon object.
        ''' </summary>
        ''' <remarks></remarks>
        <LocalizedDescription("NotificationClosedReason.CloseMethod")> _
        CloseMethod
    End Enum

End Namespace

#End Region

#Region "A series of Enums not Landador.Controlli depending"

Namespace Controlli
    ''' <summary>
    ''' Represents the possible state a hook could assume
    ''' </summary>
    <System.CLSCompliant(True)> _
    Public Enum HookState
        ''' <summary>
        ''' Indicates that this hook is <b>not</b> installed in any OS thread.
        ''' </summary>
        Uninstalled
        ''' <summary>
        ''' Indicates that this hook is already installed  in the OS inter-thread messages flow. 
        ''' The hook must here to be <b>called back</b> by OS
        ''' </summary>
        Installed
    End Enum

End Namespace

Namespace Background
    ''' <summary>
    ''' Contains the options for showing windows that indicate the progress or activity of an operation
    ''' </summary>
    ''' <remarks></remarks>
    <Flags()> _
    Public Enum WindowOptions
        ''' <summary>
        ''' Does not display a window.
        ''' </summary>
        ''' <remarks></remarks>
        None
        ''' <summary>
        ''' Displays a window containing a progress bar.
        ''' </summary>
        ''' <remarks>Set this option when the percentage of completed operations is known or can be calculated.</remarks>
        ProgressBar
        ''' <summary>
        ''' Displays a window containing an activity bar.
        ''' </summary>
        ''' <remarks>Set this option when the percentage completed is unknown.</remarks>
        ActivityBar = 2
        ''' <summary>
        ''' Shows the cancel button; pressing it raises Stato.Cancel.
        ''' </summary>
        ShowCancel = 4
        ''' <summary>
        ''' Disables the application's windows while the status window is open.
        ''' </summary>
        Modal = 8
        ''' <summary>
        ''' Displays a window with the message only.
        ''' </summary>
        Window = 16

        ShowProgressBar = ProgressBar
        DynamicProgress = ProgressBar
        ShowPercent = ProgressBar
        Indefinite = ActivityBar
        Marquee = ActivityBar
        CanCancel = ShowCancel
        WithCancel = ShowCancel
        Abortable = ShowCancel
        AllowCancel = ShowCancel
        CancelButton = ShowCancel
        ShowCloseButton = ShowCancel
        OnlyCancel = Window Or ShowCancel
        NoCancel = Window
        DisabilitaCancel = Window
        Minimal = Window
        Background = Window
        BlockGUI = Modal
        FullModal = Modal
        WaitDialog = Modal Or ActivityBar
    End Enum

End Namespace

#End Region

#Region "More specific enum"

Namespace Controlli

    ''' <summary>
    ''' Chooses the text a slider shows. Per the member comments, RemainingValue with a maximum of
    ''' 100 and a current value of 30 shows 70. UserText shows caller text, not a value. None is 0
    ''' and is the default of an unset field.
    ''' </summary>
    Public Enum TextType
        ''' <summary>
        ''' Text assente
        ''' </summary>
        None

        ''' <summary>
        ''' Testo calcolato come percentuale del valore, rispetto al Range, di MasterSlider
        ''' </summary>
        Percentual

        ''' <summary>
        ''' Testo che mostra il valore effettivo di MasterSlider
        ''' </summary>
        Value

        ''' <summary>
        ''' Testo che mostra il valore rimanente di MasterSlider (Differenza tra il valore massimo e quello corrente)
        ''' </summary>
        RemainingValue

        ''' <summary>
        ''' Testo specificato dall'utente.
        ''' </summary>
        UserText
        Percentage = Percentual
        Percent = Percentual
    End Enum

    ''' <summary>
    ''' Represents the state of the saved vista for exporers
    ''' </summary>
    Public Enum ExpListView
        ''' <summary>
        ''' An image of 32x32 is used for the tiles. The defaut value.
        ''' </summary>
        LargeIcon
        ''' <summary>
        ''' Columns are assigned and the file is displayed in one column on the left, and the possible other information in the right columns.
        ''' </summary>
        Details
        ''' <summary>
        ''' An image of 16x16 is used for the tiles. If there isn'enought room all the tiles are not visible on the area of the window, then there's a side bar for scrolling the window.
        ''' </summary>
        SmallIcon
        ''' <summary>
        ''' Similar to SmallIcon, but there's not a defined position for displaying the tiles
        ''' </summary>
        List
        ''' <summary>
        ''' Similar to SmallIcon, but for every tile the file name is shown (or other, in function of the DetilList used by TileViewColumnHeader)
        ''' </summary>
        Tile
        ''' <summary>
        ''' the list of the tiles is displayed optimally for thumbnails images (the tiles may be MxN). It is as if you used the LargeIcon view, but there's extra information for thumbnails.
        ''' </summary>
        Thumbnail
    End Enum

    ''' <summary>
    ''' Columns types for ExpList
    ''' </summary>
    Public Enum ExpListColumnType
        ''' <summary>
        ''' No column type.
        ''' </summary>
        None
        ''' <summary>
        ''' Name of the file or the folder. Must always be used.
        ''' </summary>
        Name
        ''' <summary>
        ''' Size of the file - Is empty for the folders.
        ''' </summary>
        Size
        ''' <summary>
        ''' Type related to the file (or "File Folder" for the folders)
        ''' </summary>
        Type
        ''' <summary>
        ''' Date & Time of the last modified time.
        ''' </summary>
        Modified
        ''' <summary>
        ''' Date & Time of the creation of the file.
        ''' </summary>
        Created
        ''' <summary>
        ''' Full path of the file.
        ''' </summary>
        Path
        ''' <summary>
        ''' A column with a defined text possibly retrieved through the ItemInvalidated event
        ''' </summary>
        CustomText
        ''' <summary>
        ''' A column with a defined Date & Time possibly retrieved through the ItemInvalidated event
        ''' </summary>
        CustomDate
        ''' <summary>
        ''' A column with a defined numeric value possibly retrieved through the ItemInvalidated event
        ''' </summary>
        CustomNumeric
        FileName = Name
        FileSize = Size
        FileType = Type
        DateModified = Modified
        FileDate = Modified
    End Enum

    ''' <summary>
    ''' Represents the state of the items editing performed using ExpList control
    ''' </summary>
    Public Enum ExpListItemState
        ''' <summary>
        ''' Normal. No operation is applied.
        ''' </summary>
        Normal
        ''' <summary>
        ''' The file/folder has been selected for moving into other position of the treeview hierarchy.
        ''' </summary>
        Cut
    End Enum

    ''' <summary>
    ''' Represents the style of the ExpCombo control
    ''' </summary>
    Public Enum ExpComboStyle
        ''' <summary>
        ''' The ExpCombo shows only the current folder, if it exists.
        ''' </summary>
        CurrentFolder
        ''' <summary>
        ''' The ExpCombo shows all the folders browed, starting from desktop.
        ''' </summary>
        AllFolders
        Classic = AllFolders
        ComboList = CurrentFolder
    End Enum

    ''' <summary>
    ''' Represents a shape
    ''' </summary>
    Public Enum Shapes
        ''' <summary>
        ''' The shape is a rectangle
        ''' </summary>
        Rectangle
        ''' <summary>
        ''' The shape is a rounded rectangle
        ''' </summary>
        RoundedRectangle
        ''' <summary>
        ''' The shape is an ellipse
        ''' </summary>
        Ellipse
    End Enum

    ''' <summary>
    ''' Represents the direction of a gradient blend
    ''' </summary>
    <LocalizedDescription("BlendStyle")> _
    Public Enum BlendStyle
        ''' <summary>
        ''' Horizontal blend
        ''' </summary>
        <LocalizedDescription("BlendStyle.Horizontal")> _
        Horizontal
        ''' <summary>
        ''' Vertical blend
        ''' </summary>
        <LocalizedDescription("BlendStyle.Vertical")> _
        Vertical
        ''' <summary>
        ''' Forward diagonal blend
        ''' </summary>
        <LocalizedDescription("BlendStyle.ForwardDiagonal")> _
        ForwardDiagonal
        ''' <summary>
        ''' Backward diagonal blend
        ''' </summary>
        <LocalizedDescription("BlendStyle.BackwardDiagonal")> _
        BackwardDiagonal
        ''' <summary>
        ''' Vertical blend, from StartColor at both edges to FinishColor in the middle
        ''' </summary>
        Vertical_Symmetric = 4
        ''' <summary>
        ''' Vertical blend that keeps StartColor over the upper part and turns to FinishColor near the bottom, like a status bar
        ''' </summary>
        ToStatusBar = 5
        Diagonal = ForwardDiagonal
        Linear = Horizontal
        LinearVertical = Vertical
    End Enum

    ''' <summary>
    ''' Represents the 3D border types
    ''' </summary>
    Public Enum Border3DTypes
        ''' <summary>
        ''' Values run 0 to 6 by position. They are not the flag values of the Windows Forms
        ''' Border3DStyle, so casting between the two enums does not preserve names. Inserting a
        ''' member renumbers all later ones.
        ''' </summary>
        None
        Raised
        Sunken
        RaisedLite
        SunkenLite
        Bump
        Etched
        ''' <summary>
        ''' Single thin line in the dark control colour
        ''' </summary>
        BorderThin = 7
        Flat = None
        SoftElevated = RaisedLite
    End Enum

    ''' <summary>
    ''' Represents the border style of a gradient control
    ''' </summary>
    Public Enum Gradient3DBorderStyle
        ''' <summary>
        ''' None is 0, so an unset field means no border.
        ''' </summary>
        None
        Raised
        Sunken
    End Enum

    ''' <summary>
    ''' Represents the area on which a position is mapped
    ''' </summary>
    Public Enum MapOn
        ''' <summary>
        ''' No mapping
        ''' </summary>
        None = 0
        ''' <summary>
        ''' Mapped on the primary monitor
        ''' </summary>
        PrimaryMonitor = &H8000
        ''' <summary>
        ''' Mapped on the whole virtual desktop
        ''' </summary>
        VirtualDesktop = &HC000
    End Enum

    ''' <summary>
    ''' Represents the state of a collapsible splitter
    ''' </summary>
    Public Enum SplitterState
        ''' <summary>
        ''' Expanding and Collapsing are transitional states between the two resting states.
        ''' Collapsed is 0, so an unset field reads as collapsed.
        ''' </summary>
        Collapsed
        Expanding
        Expanded
        Collapsing
    End Enum

    ''' <summary>
    ''' Represents the drawing style of a control
    ''' </summary>
    Public Enum VisualStyles
        ''' <summary>
        ''' This plural VisualStyles differs from the singular VisualStyle in
        ''' Landador.Controlli.Drawing, whose members are IDE and Plain. Mozilla is 0 and is the
        ''' default of an unset field.
        ''' </summary>
        Mozilla
        XP
        Win9x
        DoubleDots
        Lines
        Office2007
    End Enum

    ''' <summary>
    ''' Represents the style of a wizard page
    ''' </summary>
    Public Enum WizardPageStyle
        ''' <summary>
        ''' Interior is 0 and is the default of an unset field.
        ''' </summary>
        Interior
        Exterior
    End Enum

End Namespace

#End Region

#Region "Validation Hidden & Visual pressponsability enums"

Namespace Controlli

    ''' <summary>
    ''' Each LocalizedDescription key is the type name, or the type name plus a dot and the member
    ''' name. Renaming a member without renaming its resource key loses its description.
    ''' SystemDefault defers the corner shape to the current Windows visual style.
    ''' </summary>
    <LocalizedDescription("TaskFrameCornerStyle")> _
    Public Enum TaskFrameCornerStyle
        ''' <summary>
        ''' TaskFrame has round corners
        ''' </summary>
        <LocalizedDescription("TaskFrameCornerStyle.Rounded")> _
        Rounded

        ''' <summary>
        ''' TaskFrame has 90° corners
        ''' </summary>
        <LocalizedDescription("TaskFrameCornerStyle.Squared")> _
        Squared

        ''' <summary>
        ''' TaskFrame corner style follow the currently assigned Windows visual style
        ''' </summary>
        <LocalizedDescription("TaskFrameCornerStyle.SystemDefault")> _
        SystemDefault
    End Enum

End Namespace

#End Region

#Region "Event handlers"

Namespace Controlli

    ''' <summary>
    ''' These signatures fix handler shapes. Changing a parameter type breaks every handler already
    ''' attached.
    ''' </summary>
    Public Delegate Sub ElapsedEventHandler(ByVal sender As Object, ByVal e As ElapsedEventArgs)

    Public Delegate Sub FolderSelChangedEventHandler(ByVal sender As Object, ByVal e As FolderSelChangedEventArgs)

    ''' <summary>
    ''' The second parameter is named args, unlike the e used by most handlers here.
    ''' </summary>
    Public Delegate Sub IUnknownObtainedEventHandler(ByVal sender As Object, ByVal args As IUnknownObtainedEventArgs)

    ''' <summary>
    ''' This passes a ShellFileInfo directly instead of an EventArgs subclass, so it does not fit
    ''' the standard EventHandler pattern.
    ''' </summary>
    Public Delegate Sub SelectedDriveChangedHandler(ByVal sender As Object, ByVal driveInfo As Landador.Win32.ShellFileInfo)

    Public Delegate Sub ValidateFailedEventHandler(ByVal sender As Object, ByVal args As ValidateFailedEventArgs)

    ''' <summary>
    ''' This reuses CancelEventArgs, so a handler cancels the page change by setting Cancel to True.
    ''' </summary>
    Public Delegate Sub WizardPageCancelEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

    Public Delegate Sub WizardPageEventHandler(ByVal sender As Object, ByVal e As WizardPageEventArgs)

End Namespace

#End Region

Option Strict On
Option Explicit On 
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.ComponentModel.Design
Namespace Controlli
''' <summary>
''' Defines an implementation of the System.Windows.Forms.MenuItem
''' class that allows images from an ImageList to be displayed
''' in the menu, in the same way as the Office 2000 and Office XP
''' menus do.
''' </summary>
Public Class IconMenuItem
    Inherits System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A string tag kept in this class, starting empty, and copied by CloneMenu.
    ''' </summary>
    Private _tag As String = String.Empty
    ''' <summary>
    ''' Set to SystemInformation.MenuFont by InitializeComponent in every constructor. All measuring
    ''' and drawing uses this font.
    ''' </summary>
    Private _font As System.Drawing.Font = Nothing
    ''' <summary>
    ''' -1 means no icon. An icon is drawn only when 0 &lt;= index &lt; Images.Count of the menu's
    ''' image list.
    ''' </summary>
    Private _iconIndex As Integer = -1

#Region "Costruttori"
    ''' <summary>
    ''' Costruttore dell'oggetto.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Costruttore che allo stesso tempo imposta il testo per la voce di menu.
    ''' </summary>
    ''' <param name="text">Testo da visualizzare nella voce di menu.</param>
    Public Sub New(ByVal text As String)
        MyBase.New(text)
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Costruttore che allo stesso tempo imposta il testo e la gestione dell'evento di selezione per la voce di menu.
    ''' </summary>
    ''' <param name="text">Testo da visualizzare nella voce di menu.</param>
    ''' <param name="onClick">Delegate che gestisce l'evento di selezione della voce di menu.</param>
    Public Sub New(ByVal text As String, ByVal onClick As System.EventHandler)
        MyBase.New(text, onClick)
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Costruttore che allo stesso tempo imposta il testo e un elenco di menu figli per la voce di menu.
    ''' </summary>
    ''' <param name="text">Testo da visualizzare nella voce di menu.</param>
    ''' <param name="items">Array di menu figli.</param>
    Public Sub New(ByVal text As String, ByVal items() As System.Windows.Forms.MenuItem)
        MyBase.New(text, items)
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Costruttore che allo stesso tempo imposta testo, gestione dell'evento di selezione e shortcut da tastiera
    ''' per la voce di menu.
    ''' </summary>
    ''' <param name="text">Testo da visualizzare nella voce di menu.</param>
    ''' <param name="onClick">Delegate che gestisce l'evento di selezione della voce di menu.</param>
    ''' <param name="shortcut">Shortcut da tastiera della voce di menu.</param>
    Public Sub New(ByVal text As String, ByVal onClick As System.EventHandler, ByVal shortcut As System.Windows.Forms.Shortcut)
        MyBase.New(text, onClick, shortcut)
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Costruttore che allo stesso tempo imposta le proprietà principali della voce di menu.
    ''' </summary>
    ''' <param name="shortcut">Shortcut da tastiera della voce di menu.</param>
    ''' <param name="text">Testo da visualizzare nella voce di menu.</param>
    ''' <param name="onClick">Delegate che gestisce l'evento di selezione della voce di menu.</param>
    ''' <param name="items">Elenco di menu figli.</param>
    Public Sub New(ByVal mergeType As System.Windows.Forms.MenuMerge, ByVal mergeOrder As Integer, ByVal shortcut As System.Windows.Forms.Shortcut, ByVal text As String, ByVal onClick As System.EventHandler, ByVal onPopup As System.EventHandler, ByVal onSelect As System.EventHandler, ByVal items() As System.Windows.Forms.MenuItem)
        MyBase.New(mergeType, mergeOrder, shortcut, text, onClick, onPopup, onSelect, items)
        InitializeComponent()
    End Sub
#End Region

#Region "Properta dell'oggetto."
    ''' <summary>
    ''' Font da utilizzare nella visualizzazione del menu.
    ''' </summary>
    Public Property Font() As System.Drawing.Font
        Get
            Return _font
        End Get
        Set(ByVal Value As System.Drawing.Font)
            _font = Value
        End Set
    End Property
    ''' <summary>
    ''' Proprietà personalizzabile dagli sviluppatori dell'applicazione utilizzatrice, per la
    ''' gestione dell'evento di selezione della voce di menu.
    ''' </summary>
    ''' <value>String.</value>
    ''' <returns>String.</returns>
    ''' <remarks>La proprietà è inizializzata al valore String.Empty.</remarks>
    Public Property Tag() As String
        Get
            Return _tag
        End Get
        Set(ByVal Value As String)
            _tag = Value
        End Set
    End Property
    ''' <summary>
    '''Utilizzare questa proprietà per impostare l'icona da visualizzare nella voce di menu.
    ''' </summary>
    ''' <value>Intero.</value>
    ''' <returns>Intero.</returns>
    ''' <remarks>La proprietà è inizializzata al valore -1.
    ''' L'icona viene disegnata solo se il valore è maggiore di -1 e minore del numero di icone all'interno della ImageList
    ''' associata al menu attraverso l'oggetto Landador.Controlli.IconContextMenu o
    ''' Landador.Controlli.IconMainMenu.</remarks>
    <Bindable(True), Category("Appearance"), DefaultValue(-1), _
    Editor("System.Windows.Forms.Design.ImageIndexEditor", GetType(System.Drawing.Design.UITypeEditor)), _
    Description("ExpandedImageIndex"), _
    TypeConverter(GetType(System.Windows.Forms.ImageIndexConverter))> _
    Public Property IconIndex() As Integer
        Get
            Return _iconIndex
        End Get
        Set(ByVal Value As Integer)
            _iconIndex = Value
        End Set
    End Property
    ''' <summary>
    ''' Poiche' questo oggetto funge da surrogato alla ovverridable MenuItem, 
    ''' questa proprieta' e' stata resa non visibile ed inutilizzabile.
    ''' </summary>
    <Browsable(False)> _
    Public Shadows Property OwnerDraw() As Boolean
        Get
            ' Reports the base value, which InitializeComponent sets to True. The setter discards
            ' its value, so the item always stays owner-drawn and OnMeasureItem and OnDrawItem
            ' keep running.
            Return MyBase.OwnerDraw
        End Get
        Set(ByVal Value As Boolean)
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Draws s vertically centred on one line; it measures only to place right-aligned text.
    ''' </summary>
    Private Sub MeasureFontString(ByVal g As System.Drawing.Graphics, ByVal s As String, ByVal b As System.Drawing.Brush, ByVal bounds As System.Drawing.RectangleF, ByVal Prefix As Boolean, ByVal RightAlgn As Boolean, ByVal Enabled As Boolean)

        Dim format As New StringFormat
        format.FormatFlags = StringFormatFlags.NoWrap
        ' The & markers are removed and not underlined unless Prefix asks for them to be shown.
        format.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.Hide
        format.LineAlignment = StringAlignment.Center

        If Prefix = True Then
            format.HotkeyPrefix = System.Drawing.Text.HotkeyPrefix.Show
        End If

        If RightAlgn = True Then
            Dim sz As SizeF = g.MeasureString(s, Me._font)
            ' X is computed from the width alone, not from the incoming X, so the text ends 16
            ' pixels before bounds.Width. Example: width 200 and text width 50 give X 134.
            bounds.X = bounds.Width - sz.Width - 16
            format.Alignment = StringAlignment.Near
        Else
            format.Alignment = StringAlignment.Near
        End If

        If Enabled = True Then
            g.DrawString(s, Me._font, b, bounds, format)
        Else
            ' Disabled text always uses ControlDark, whatever brush was passed in.
            Dim b2 As Brush = SystemBrushes.ControlDark
            g.DrawString(s, Me._font, b2, bounds, format)
        End If
        format.Dispose()


    End Sub

    Private Sub DrawItemImage(ByVal g As System.Drawing.Graphics, ByVal rcItem As Rectangle, ByVal Selected As Boolean, ByVal Checked As Boolean, ByVal RadioCheck As Boolean, ByVal Enabled As Boolean)
        ' get the imagelist
        Dim ilist As ImageList = Nothing
        ' The root menu must be an IconMainMenu, an IconContextMenu, or absent. CType on another
        ' MainMenu or ContextMenu type throws InvalidCastException.
        Dim IM As IconMainMenu = CType(Me.GetMainMenu, IconMainMenu)
        If (Not IM Is Nothing) Then
            ilist = IM.IconImageList
        Else
            Dim ICM As IconContextMenu = CType(Me.GetContextMenu, IconContextMenu)
            If (Not ICM Is Nothing) Then
                ilist = ICM.IconImageList
            End If
        End If

        Dim HaveImage As Boolean = False
        'Draw the image if there is one
        If Not ilist Is Nothing AndAlso _
           IconIndex >= 0 AndAlso _
           IconIndex < ilist.Images.Count Then

            HaveImage = True
            ' drawing the image here place it so that it is centered in
            ' an area 22 (16 pixels + 3 pixel border on each side) pixels wide
            Dim imgLeft As Integer = rcItem.Left + (22 - ilist.ImageSize.Width) \ 2
            Dim imgTop As Integer = rcItem.Top + (rcItem.Height - ilist.ImageSize.Height) \ 2
            If Selected = True Then
                If Enabled = True Then
                    ' if the item is selected draw a disabled copy of the image and shift the
                    ' image left and up 1 pixel creating a shadow effect
                    Using img As Image = ilist.Images(IconIndex)
                        ControlPaint.DrawImageDisabled(g, img, _
                                  imgLeft, imgTop, _
                                  Color.FromKnownColor(KnownColor.Control))
                    End Using

                    ' A grey copy stays at the original spot while the real image moves 1 pixel up
                    ' and left, giving a shadow.
                    imgLeft -= 1
                    imgTop -= 1
                End If

            End If

            If Enabled = True Then
                ilist.Draw(g, imgLeft, imgTop, ilist.ImageSize.Width, ilist.ImageSize.Height, IconIndex)
            Else
                Using img As Image = ilist.Images(IconIndex)
                    ControlPaint.DrawImageDisabled(g, img, imgLeft, imgTop, _
                                                   Color.FromKnownColor(KnownColor.Control))
                End Using
            End If

        End If ' if image

        ' if the item is checked draw a rectangle around the image area;
        ' when there is no image also draw a check or bullet inside it
        Dim rcSelected As Rectangle = rcItem
        Dim p As Pen

        If Checked = True Then

            rcSelected.Width = 22
            ' The frame becomes 20 pixels wide starting at Left+1. With the extra height
            ' reduction, a 22 pixel high item gets a frame 19 pixels high.
            rcSelected.Inflate(-1, -1)
            rcSelected.Height -= 1
            p = SystemPens.Highlight

            g.DrawRectangle(p, rcSelected)


            If HaveImage = False Then

                ' here when the item is checked and has no image
                Dim X As Integer = rcItem.Left + _
                                   (22 - SystemInformation.MenuCheckSize.Width) \ 2
                Dim Y As Integer = rcItem.Top + _
                                   (rcItem.Height - SystemInformation.MenuCheckSize.Width) \ 2

                ' The highlight tint over the check frame is faint (alpha 24) normally and
                ' stronger (alpha 128) when the item is selected.
                Dim imgAlpha As Integer = 24
                If Selected = True Then
                    imgAlpha = 128
                End If

                Dim b As New SolidBrush(Color.FromArgb(imgAlpha, _
                                                       Color.FromKnownColor(KnownColor.Highlight)))
                g.FillRectangle(b, rcSelected)
                b.Dispose()

                ' draw a check or bullet as appropriate to the item using the MenuGlyph methods
                Dim bmpCheck As Bitmap = New Bitmap(SystemInformation.MenuCheckSize.Width, SystemInformation.MenuCheckSize.Height)

                Dim g1 As Graphics = Graphics.FromImage(bmpCheck)
                If RadioCheck = True Then
                    ControlPaint.DrawMenuGlyph(g1, 0, 0, bmpCheck.Width, bmpCheck.Height, MenuGlyph.Bullet)
                Else
                    ControlPaint.DrawMenuGlyph(g1, 0, 0, bmpCheck.Width, bmpCheck.Height, MenuGlyph.Checkmark)
                End If

                Dim imRect As New Rectangle(X, Y, bmpCheck.Width, bmpCheck.Height)

                Dim attr As New Imaging.ImageAttributes

                ' The glyph bitmap's top-left pixel is taken as its background and made
                ' transparent, so only the check or bullet is drawn over the tint.
                attr.SetColorKey(bmpCheck.GetPixel(0, 0), bmpCheck.GetPixel(0, 0))

                g.DrawImage(bmpCheck, imRect, 0, 0, bmpCheck.Width, bmpCheck.Height, GraphicsUnit.Pixel, attr)
                attr.Dispose()

                bmpCheck.Dispose()
                g1.Dispose()

            End If

        End If
        
    End Sub

    ''' <summary>
    ''' Returns the midpoint between Highlight and the menu background. Example: Highlight
    ''' (0,120,215) over Menu (240,240,240) gives (120,180,227). The clamp never engages because a
    ''' midpoint stays within 0..255.
    ''' </summary>
    Private Function CalcHighLightColor() As Color
        Dim HighlightColor As Color = Color.FromKnownColor(KnownColor.Highlight)

        Dim BKColor As Color = Nothing
        ' On major version 5 and above the background is the menu colour; earlier versions use the
        ' window colour.
        If System.Environment.OSVersion.Version.Major > 4 Then
            BKColor = Color.FromKnownColor(KnownColor.Menu)
        Else
            BKColor = Color.FromKnownColor(KnownColor.Window)
        End If
        Dim newR As Integer = Math.Max(0, Math.Min(255, CInt(HighlightColor.R) + ((CInt(BKColor.R) - CInt(HighlightColor.R)) \ 2)))
        Dim newG As Integer = Math.Max(0, Math.Min(255, CInt(HighlightColor.G) + ((CInt(BKColor.G) - CInt(HighlightColor.G)) \ 2)))
        Dim newB As Integer = Math.Max(0, Math.Min(255, CInt(HighlightColor.B) + ((CInt(BKColor.B) - CInt(HighlightColor.B)) \ 2)))
        Return Color.FromArgb(newR, newG, newB)
    End Function

    ' translate the format of the shortcut to the format used in the menu

    Private Function TranslateShortcut(ByVal shortcut As System.Windows.Forms.Shortcut) As String

        ' The Shortcut enum name is rewritten by three resource substitutions in this order. Each
        ' replacement works on the result of the one before.
        Dim s As String = shortcut.ToString

        s = s.Replace(ResourceStrings.GetString(207408453), ResourceStrings.GetString(207408504))
        s = s.Replace(ResourceStrings.GetString(207408492), ResourceStrings.GetString(207408486))
        s = s.Replace(ResourceStrings.GetString(207408537), ResourceStrings.GetString(207408525))
        Return s

    End Function
    Protected Shadows Sub CloneMenu(ByVal IMenuItem As IconMenuItem)
        MyBase.CloneMenu(IMenuItem)

        ' _font is a reference, so the clone shares the same Font object.
        Me._tag = IMenuItem._tag
        Me._font = IMenuItem._font
        Me._iconIndex = IMenuItem._iconIndex

    End Sub
    ''' <summary>
    ''' Shadows rather than overrides: calling CloneMenu through a MenuItem variable runs the base
    ''' method, which returns a plain MenuItem without these three fields.
    ''' </summary>
    Public Shadows Function CloneMenu() As IconMenuItem
        Dim NewMenu As New IconMenuItem
        NewMenu.CloneMenu(Me)
        Return NewMenu
    End Function
    Protected Overrides Sub OnPopup(ByVal e As System.EventArgs)
        MyBase.OnPopup(e)
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)

        ' True only for top-level items of a main menu; items in drop-downs and context menus take
        ' the Else branch.
        If (Me.Parent.Equals(Me.GetMainMenu) = True) Then

            Dim b As Brush

            b = SystemBrushes.Control
            e.Graphics.FillRectangle(b, e.Bounds)

            If ((e.State And DrawItemState.Selected) = DrawItemState.Selected) OrElse _
               ((e.State And DrawItemState.HotLight) = DrawItemState.HotLight) Then

                Dim r As Rectangle = e.Bounds
                r.X += 1
                r.Y += 1
                r.Width -= 3

                Dim p As Pen = SystemPens.Highlight

                ' HotLight fills with the blended highlight colour. Otherwise the open item gets
                ' Window plus a 25% Highlight tint (alpha 64 of 255) and a slightly smaller frame.
                If (e.State And DrawItemState.HotLight) = DrawItemState.HotLight Then
                    r.Height -= 2
                    b = New SolidBrush(CalcHighLightColor)
                    e.Graphics.FillRectangle(b, r)
                    b.Dispose()
                    e.Graphics.DrawRectangle(p, r)
                Else

                    r.X = r.X - 1
                    r.Height -= 1
                    b = SystemBrushes.Window
                    e.Graphics.FillRectangle(b, r)
                    b = New SolidBrush(Color.FromArgb(64, Color.FromKnownColor(KnownColor.Highlight)))
                    e.Graphics.FillRectangle(b, r)
                    b.Dispose()
                    r.X += 1
                    r.Height -= 1
                    r.Width -= 1
                    p = SystemPens.Highlight

                    e.Graphics.DrawRectangle(p, r)
                End If

            End If

            b = SystemBrushes.WindowText

            Dim r1 As RectangleF = New RectangleF(e.Bounds.X + 1, e.Bounds.Y + 1, e.Bounds.Width - 2, e.Bounds.Height)
            ' Top-level text starts 5 pixels in from the item's left edge.
            r1.X += 4
            MeasureFontString(e.Graphics, Me.Text, b, r1, True, False, Me.Enabled)
        Else

            Dim b As Brush
            Dim r As Rectangle


            b = SystemBrushes.Control
            ' The 24 pixel strip on the left, in Control colour, is the icon column; the image
            ' area inside it is 22 pixels wide.
            e.Graphics.FillRectangle(b, e.Bounds.X, e.Bounds.Y, 24, e.Bounds.Height)
            r = e.Bounds
            b = SystemBrushes.Window

            ' Items whose text equals this resource string are drawn as separators, matching the 3
            ' pixel height set in OnMeasureItem.
            If Me.Text.Equals(ResourceStrings.GetString(207408514)) Then

                r.X += 24
                e.Graphics.FillRectangle(b, r)

                Dim p As Pen = SystemPens.ControlDark

                ' The line starts at x 29, measured from the graphics origin rather than from
                ' e.Bounds.X.
                e.Graphics.DrawLine(p, 29, e.Bounds.Y + 1, e.Bounds.Width, e.Bounds.Y + 1)

            Else

                Dim r2 As Rectangle = r
                r2.Height -= 1

                ' Only enabled selected items get the highlight, and it covers the icon column
                ' too. Disabled items stay plain when selected.
                If (((e.State And DrawItemState.Selected) = DrawItemState.Selected) AndAlso Me.Enabled = True) Then
                    e.Graphics.FillRectangle(b, r2)
                    b = New SolidBrush(Color.FromArgb(64, Color.FromKnownColor(KnownColor.Highlight)))
                    e.Graphics.FillRectangle(b, r2)
                    b.Dispose()
                    Dim p As Pen = SystemPens.Highlight

                    Dim r3 As Rectangle = r2
                    r3.Width -= 1
                    e.Graphics.DrawRectangle(p, r3)

                Else

                    r.X += 24
                    r.Width -= 24
                    e.Graphics.FillRectangle(b, r)
                End If

                DrawItemImage(e.Graphics, e.Bounds, _
                              ((e.State And DrawItemState.Selected) = DrawItemState.Selected), _
                              Me.Checked, _
                              Me.RadioCheck, _
                              Me.Enabled)

                b = SystemBrushes.WindowText

                ' Text starts 29 pixels in, which is the 22 pixel image column plus a 7 pixel gap.
                Dim r1 As RectangleF = New RectangleF(e.Bounds.X + 22 + 7, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)

                MeasureFontString(e.Graphics, Me.Text, b, r1, True, False, Me.Enabled)

                If ((Me.ShowShortcut = True) AndAlso (Me.Shortcut <> System.Windows.Forms.Shortcut.None)) Then
                    Dim s As String = TranslateShortcut(Me.Shortcut)
                    ' Reuses r1 with right alignment, so the shortcut ends 16 pixels before
                    ' e.Bounds.Width.
                    MeasureFontString(e.Graphics, s, b, r1, False, True, Me.Enabled)
                End If

            End If

        End If

    End Sub

    Protected Overrides Sub OnMeasureItem(ByVal e As System.Windows.Forms.MeasureItemEventArgs)

        If ((Me.Parent.Equals(Me.GetMainMenu)) = True) Then

            ' The resource substring is stripped before measuring. The Single sizes are then
            ' rounded to the nearest integer, with halves going to even.
            Dim sz1 As SizeF = e.Graphics.MeasureString(Me.Text.Replace(ResourceStrings.GetString(207408570), String.Empty), Me._font)

            e.ItemWidth = CType(sz1.Width, Integer)
            e.ItemHeight = CType(sz1.Height, Integer)

        Else

            Dim sz As New Size
            ' 45 pixels of padding for the icon column, gap and margin, added to the text width.
            ' Separators keep a height of 3.
            sz.Width = 45
            sz.Height = 3      ' allow space for separator bar
            If Me.Text.Equals(ResourceStrings.GetString(207408514)) = False Then

                Dim s As String = Me.Text
                Dim sz1 As SizeF

                If ((Me.ShowShortcut = True) AndAlso (Me.Shortcut <> System.Windows.Forms.Shortcut.None)) Then
                    ' The shortcut is appended after a resource separator so that a single
                    ' measurement covers both. Example: combined text 100x15 gives an item 145x22.
                    s &= ResourceStrings.GetString(207394574) & TranslateShortcut(Me.Shortcut)
                End If

                sz1 = e.Graphics.MeasureString(s, Me._font)

                sz.Width += CType(sz1.Width, Integer)
                sz.Height = Math.Max(22, CType(sz1.Height, Integer))

            End If

            e.ItemHeight = sz.Height
            e.ItemWidth = sz.Width

        End If

    End Sub

    Private Sub InitializeComponent()

        MyBase.OwnerDraw = True

        Me._font = SystemInformation.MenuFont

    End Sub

End Class
End Namespace

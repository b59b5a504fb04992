Imports System.IO
Imports System.Globalization

Namespace Controlli.VK
''' <summary>
''' KeyboardControl Class
''' </summary>
''' <remarks>
''' This class provides a virtual keyboard control.
''' The layout is based on an XML file stored as resource.
''' </remarks>
Public Class KeyboardControl

    Dim m_objDocument As DocumentElement

    'Array of all keys in the control
    Dim cntKeys(56) As Button

    'ShiftState del DB
    Dim IsShiftDb As Boolean = False

    'Culture
    Dim m_keyboardCulture As New CultureInfo(String.Empty)

    'Properties
    Dim _highlightColor As Color = Color.Yellow
    Dim _style As Styles = Styles.Standard
    Dim _backgroundImage As Image
    Dim _cntBackColor As Color = Color.Transparent
    Dim _cntForeColor As Color = Color.Black

    'Events
    Public Event ErrorLoading(ByVal msg As String)
    Public Event SendKey(ByVal c As Keys)

    ''' <summary>
    ''' Represents all possible keyboard applicartion styles
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum Styles
        ''' <summary>
        ''' default
        ''' </summary>
        ''' <remarks></remarks>
        Standard

        ''' <summary>
        ''' windows themed style
        ''' </summary>
        ''' <remarks></remarks>
        System

        ''' <summary>
        ''' custom style: image, back color and fore color are user defined
        ''' </summary>
        ''' <remarks></remarks>
        Custom
    End Enum

    ''' <summary>
    ''' Initializes a new instance of the KeyboardControl class.
    ''' </summary>
    Public Sub New()
        ' Called after InitializeComponent because LoadKeys finds the key buttons by name. Any
        ' ErrorLoading raised here reaches no subscriber, since none can be attached before the
        ' constructor returns.
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        'Load culture
        LoadLayoutCulture(m_keyboardCulture)

    End Sub

    ''' <summary>
    ''' Returns whether shift is down
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IsShift() As Boolean
        Get
            ' Caps Lock counts as Shift, so the shifted labels are used while either one is down.
            Return (btnShift.Checked OrElse btnCaps.Checked)
        End Get
    End Property

    ''' <summary>
    ''' Returns whether caps is down
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IsCaps() As Boolean
        Get
            Return btnCaps.Checked
        End Get
    End Property

    ''' <summary>
    ''' Returns whether AltGr is down
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IsAltGr() As Boolean
        Get
            Return btnAltGr.Checked
        End Get
    End Property

    ''' <summary>
    ''' Represents the culture of keyboard layout.
    ''' </summary>
    ''' <value>The culture of keyboard layout.</value>
    <System.ComponentModel.DefaultValue(GetType(CultureInfo), "")> _
    Public Property KeyboardCulture() As CultureInfo
        Get
            Return m_keyboardCulture
        End Get
        Set(ByVal value As CultureInfo)
            ' Nothing is replaced by the current culture, so the getter never returns Nothing
            ' after a set.
            If (value Is Nothing) Then
                value = CultureInfo.CurrentCulture
            End If
            m_keyboardCulture = value
            ' This reloads the layout, keys, labels and styles. A failure shows only through
            ' ErrorLoading, because the result is discarded.
            LoadLayoutCulture(m_keyboardCulture)
        End Set
    End Property

    ''' <summary>
    ''' Represents the InputText associated with the KeyboardControl.
    ''' </summary>
    ''' <value>The text associated with the KeyboardControl.</value>
    <System.ComponentModel.DefaultValue("")> _
    Public Property TypedText() As String
        Get
            Return txt.Text
        End Get
        Set(ByVal Value As String)
            txt.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Represents whether the tab key is enabled in this instance of the KeyboardControl.
    ''' </summary>
    ''' <value>True if tab key is enabled, false otherwise.</value>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property TabKeyEnabled() As Boolean
        Get
            Return btnTab.Enabled
        End Get
        Set(ByVal Value As Boolean)
            btnTab.Enabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Represents whether the caps and shift keys are enabled in this instance of the KeyboardControl.
    ''' </summary>
    ''' <value>True if caps and shift keys are enabled, false otherwise.</value>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property CapsShiftKeyEnabled() As Boolean
        Get
            ' Reports only Caps Lock, while the setter enables or disables Caps Lock and Shift
            ' together.
            Return btnCaps.Enabled
        End Get
        Set(ByVal Value As Boolean)
            btnCaps.Enabled = Value
            btnShift.Enabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Represents whether the backspace key is enabled in this instance of the KeyboardControl.
    ''' </summary>
    ''' <value>True if backspace key is enabled, false otherwise.</value>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property BackspaceKeyEnabled() As Boolean
        Get
            Return btnBkspc.Enabled
        End Get
        Set(ByVal Value As Boolean)
            btnBkspc.Enabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Represents whether the enter key is enabled in this instance of the KeyboardControl.
    ''' </summary>
    ''' <value>True if enter key is enabled, false otherwise.</value>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property EnterKeyEnabled() As Boolean
        Get
            Return btnEnter.Enabled
        End Get
        Set(ByVal Value As Boolean)
            btnEnter.Enabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Represents whether the escape key is enabled in this instance of the KeyboardControl.
    ''' </summary>
    ''' <value>True if escape key is enabled, false otherwise.</value>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property EscKeyEnabled() As Boolean
        Get
            Return btnEsc.Enabled
        End Get
        Set(ByVal Value As Boolean)
            btnEsc.Enabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Represents whether the alt right key is enabled in this instance of the KeyboardControl.
    ''' </summary>
    ''' <value>True if alt right key is enabled, false otherwise.</value>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property AltGrKeyEnabled() As Boolean
        Get
            Return btnAltGr.Enabled
        End Get
        Set(ByVal Value As Boolean)
            btnAltGr.Enabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Represents whether the caps key is pressed in this instance of the KeyboardControl.
    ''' </summary>
    ''' <value>True if caps key is pressed, false otherwise.</value>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property CapsKeyPressed() As Boolean
        Get
            Return btnCaps.Checked
        End Get
        Set(ByVal Value As Boolean)
            btnCaps.Checked = Value
            ' The handlers are bound to Click, not CheckedChanged, so setting Checked from code
            ' would not refresh the labels. The handler is called directly and does not read its
            ' Nothing arguments.
            btnCaps_CheckedChanged(Nothing, Nothing)
        End Set
    End Property

    ''' <summary>
    ''' Represents whether the shift key is pressed in this instance of the KeyboardControl.
    ''' </summary>
    ''' <value>True if shift key is pressed, false otherwise.</value>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property ShiftKeyPressed() As Boolean
        Get
            Return btnShift.Checked
        End Get
        Set(ByVal Value As Boolean)
            btnShift.Checked = Value
            ' Called directly for the same reason as in CapsKeyPressed: only Click runs the
            ' handler.
            If (Value) Then
                btnShift_CheckedChanged(Nothing, Nothing)
            Else
                LoadKeysLabels()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Represents whether the alt right key is pressed in this instance of the KeyboardControl.
    ''' </summary>
    ''' <value>True if alt right key is pressed, false otherwise.</value>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property AltGrKeyPressed() As Boolean
        Get
            Return btnAltGr.Checked
        End Get
        Set(ByVal Value As Boolean)
            btnAltGr.Checked = Value
            ' Called directly for the same reason as in CapsKeyPressed.
            btnAltGr_CheckedChanged(Nothing, Nothing)
        End Set
    End Property

    ''' <summary>
    ''' Represents whether the input text is shown in this instance of the KeyboardControl.
    ''' </summary>
    ''' <value>True if input text is shown; false otherwise.</value>
    <System.ComponentModel.DefaultValue(True)> _
    Public Property ShowInputTextBox() As Boolean
        Get
            Return pnlText.Visible
        End Get
        Set(ByVal Value As Boolean)
            pnlText.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' Represents the alignment of the input text.
    ''' </summary>
    ''' <value>One of the System.Windows.Forms.HorizontalAlignment values.</value>
    <System.ComponentModel.DefaultValue(GetType(System.Windows.Forms.HorizontalAlignment), "Right")> _
    Public Property InputTextBoxAlign() As HorizontalAlignment
        Get
            Return txt.TextAlign
        End Get
        Set(ByVal Value As HorizontalAlignment)
            txt.TextAlign = Value
        End Set
    End Property

    ''' <summary>
    ''' Represents the highlihgt color
    ''' </summary>
    ''' <value>The highlight color.</value>
    <System.ComponentModel.DefaultValue(GetType(System.Drawing.Color), "Yellow")> _
    Public Property HighlightColor() As System.Drawing.Color
        Get
            Return _highlightColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            _highlightColor = value
        End Set
    End Property

    ''' <summary>
    ''' Represents the application style
    ''' </summary>
    ''' <value>The keyboard style.</value>
    <System.ComponentModel.DefaultValue(GetType(Styles), "Standard")> _
    Public Property Style() As Styles
        Get
            Return _style
        End Get
        Set(ByVal value As Styles)
            _style = value
            SetKeysStyles()
        End Set
    End Property

    ''' <summary>
    ''' Represents whether the input text uses the system password character.
    ''' </summary>
    ''' <value>True if the system password character is used, false otherwise.</value>
    <System.ComponentModel.DefaultValue(False)> _
    Public Property UseSystemPasswordChar() As Boolean
        Get
            Return txt.UseSystemPasswordChar
        End Get
        Set(ByVal Value As Boolean)
            txt.UseSystemPasswordChar = Value
        End Set
    End Property

    ''' <summary>
    ''' Represents the background image for the keys of the KeyboardControl.
    ''' </summary>
    ''' <value>The background image for the keys.</value>
    Public Overrides Property BackgroundImage() As Image
        Get
            Return _backgroundImage
        End Get
        Set(ByVal value As Image)
            ' The image reaches the keys only when Style is Custom.
            _backgroundImage = value
            SetKeysStyles()
        End Set
    End Property

    ''' <summary>
    ''' The background image layout as defined in the <see cref="ImageLayout"/> enumeration.
    ''' </summary>
    ''' <value>Always <see cref="ImageLayout.Stretch"/>.</value>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
    System.ComponentModel.Browsable(False)> _
    Public Overrides Property BackgroundImageLayout() As System.Windows.Forms.ImageLayout
        Get
            ' The layout is fixed to Stretch: the getter ignores the base value and the setter
            ' discards the value passed.
            Return ImageLayout.Stretch
        End Get
        Set(ByVal value As System.Windows.Forms.ImageLayout)
            MyBase.BackgroundImageLayout = ImageLayout.Stretch
        End Set
    End Property

    ''' <summary>
    ''' The background keys color
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    <System.ComponentModel.DefaultValueAttribute(GetType(System.Drawing.Color), "Transparent")> _
    Public Property BackgroundKeysColor() As System.Drawing.Color
        Get
            Return _cntBackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            _cntBackColor = value
            SetKeysStyles()
        End Set
    End Property

    ''' <summary>
    ''' The fore keys color
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    <System.ComponentModel.DefaultValueAttribute(GetType(System.Drawing.Color), "Black")> _
    Public Property ForeKeysColor() As System.Drawing.Color
        Get
            Return _cntForeColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            _cntForeColor = value
            SetKeysStyles()
        End Set
    End Property

    ''' <summary>
    ''' Loads keyboard layout based on CultureInfo
    ''' </summary>
    ''' <param name="cultureInfo">The current culture info</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function LoadLayoutCulture(ByVal cultureInfo As CultureInfo) As Boolean

        'load Specific Layout (if any)
        Dim res As Boolean = True
        ' The resource name is the two-letter language code, so all cultures of one language, such
        ' as it-IT and it-CH, share one layout.
        Dim resName As String = cultureInfo.TwoLetterISOLanguageName

        Select Case resName
            Case "en"
                resName = "en-gb" & resName
        End Select

        'load layout: resname.XML 
        res = LoadLayoutResource(resName)
        ' Each step needs the one before it. The failing step has already raised ErrorLoading, so
        ' the remaining steps are skipped without a second report.
        If (res = False) Then Return False

        'load all keys in the control
        res = LoadKeys()
        If (res = False) Then Return False

        'load keys labels
        res = LoadKeysLabels()
        If (res = False) Then Return False

        'set all key style
        res = SetKeysStyles()
        If (res = False) Then Return False

        Return True

    End Function

    ''' <summary>
    ''' Loads all keys and assine events handlers
    ''' </summary>
    ''' <remarks></remarks>
    Private Function LoadKeys() As Boolean
        Try

            Dim btn As Button
            Dim tagval As Int16

            ' Index 0 is never used. Indexes 1 to 56 match the buttons btnCode1 to btnCode56, and
            ' numbers with no such button stay Nothing, so every loop over cntKeys must skip
            ' Nothing.
            For tagval = 1 To cntKeys.Length - 1
                ' Only buttons placed directly in pnlKeyboard are found. A btnCode button moved to
                ' another container is treated as missing.
                If (Me.pnlKeyboard.Controls.ContainsKey("btnCode" & tagval)) Then
                    'found a button named as btnCode & tagval
                    btn = Me.pnlKeyboard.Controls("btnCode" & tagval)

                    'Associates tag to found buttons
                    With btn
                        .SuspendLayout()

                        'reset event
                        RemoveHandler btn.Click, AddressOf handlerClickKey
                        RemoveHandler btn.MouseEnter, AddressOf handlerMouseEnter
                        RemoveHandler btn.MouseLeave, AddressOf handlerMouseLeave

                        'set event
                        AddHandler btn.Click, AddressOf handlerClickKey
                        AddHandler btn.MouseEnter, AddressOf handlerMouseEnter
                        AddHandler btn.MouseLeave, AddressOf handlerMouseLeave

                        .ResumeLayout()
                    End With

                    'add key
                    cntKeys(tagval) = btn

                Else

                    'ignore not found key
                    cntKeys(tagval) = Nothing

                End If
            Next

            'OK
            Return True

        Catch ex As Exception
            'KO: raise error
            OnErrorLoading(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads keys labels
    ''' </summary>
    ''' <remarks></remarks>
    Private Function LoadKeysLabels() As Boolean
        Try

            Dim label As Int16
            Dim rowKey As DocumentElement.SettingRow
            For tagval As Int16 = 1 To cntKeys.Length - 1
                If Not (cntKeys(tagval) Is Nothing) Then
                    ' If no row comes back for a key, reading its labels throws. The loop then
                    ' stops, ErrorLoading is raised and the keys after it keep their previous
                    ' labels.
                    rowKey = m_objDocument.GetSettingTable().GetChildRowclKeyByctrlKey(tagval)

                    'Change label
                    If (IsShift AndAlso IsAltGr) Then
                        label = rowKey.labelAltGrShift
                    ElseIf ((IsShift) AndAlso (Not IsAltGr)) Then
                        label = rowKey.labelShift
                    ElseIf ((IsAltGr) AndAlso (Not IsShift)) Then
                        label = rowKey.labelAltGr
                    Else
                        label = rowKey.label
                    End If
                    cntKeys(tagval).Text = Char.ConvertFromUtf32(label)
                    ' Tag keeps the same code point, so the click handler can send and append it
                    ' without reading the layout again.
                    cntKeys(tagval).Tag = label
                    ' A label of 0 means the layout has no character for this key in the current
                    ' modifier state, and the key is disabled.
                    cntKeys(tagval).Enabled = (label <> 0)
                End If
            Next

            'OK
            Return True

        Catch ex As Exception
            'KO: raise error
            OnErrorLoading(ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sets all keys style
    ''' </summary>
    ''' <remarks></remarks>
    Private Function SetKeysStyles() As Boolean
        'Sync key flat style
        For tagval As Int16 = 1 To cntKeys.Length - 1
            If Not (cntKeys(tagval) Is Nothing) Then
                Me.SetKeysStyle(cntKeys(tagval))
            End If
        Next
        ' btnAltGr, btnCaps and btnShift are CheckBoxes and go to the CheckBox overload.
        Me.SetKeysStyle(btnAltGr)
        Me.SetKeysStyle(btnBkspc)
        Me.SetKeysStyle(btnCaps)
        Me.SetKeysStyle(btnCLR)
        Me.SetKeysStyle(btnEnter)
        Me.SetKeysStyle(btnEsc)
        Me.SetKeysStyle(btnShift)
        Me.SetKeysStyle(btnSpace)
        Me.SetKeysStyle(btnTab)
        Return True
    End Function

    ''' <summary>
    ''' Sets the given key style
    ''' </summary>
    ''' <param name="btnButton">The key to set style</param>
    ''' <remarks></remarks>
    Private Function SetKeysStyle(ByVal btnButton As Button) As Boolean

        Dim style As Styles = _style
        Select Case style
            Case Styles.Standard

                btnButton.FlatStyle = System.Windows.Forms.FlatStyle.Standard
                btnButton.BackgroundImage = Nothing
                ' Nothing is Color.Empty, which returns the key to its default color.
                btnButton.BackColor = Nothing
                btnButton.ForeColor = Nothing

            Case Styles.System

                ' With FlatStyle.System the operating system draws the key, so BackColor and
                ' BackgroundImage, including the hover highlight, are not shown.
                btnButton.FlatStyle = System.Windows.Forms.FlatStyle.System
                btnButton.BackgroundImage = Nothing
                btnButton.BackColor = Nothing
                btnButton.ForeColor = Nothing

            Case Styles.Custom

                btnButton.FlatStyle = System.Windows.Forms.FlatStyle.Standard
                btnButton.BackgroundImage = _backgroundImage
                btnButton.BackgroundImageLayout = ImageLayout.Stretch
                btnButton.BackColor = _cntBackColor
                btnButton.ForeColor = _cntForeColor

        End Select

        Return True
    End Function

    ''' <summary>
    ''' Sets the given key style
    ''' </summary>
    ''' <param name="chkButton">The key to set style</param>
    ''' <remarks></remarks>
    Private Function SetKeysStyle(ByVal chkButton As CheckBox) As Boolean

        Dim style As Styles = _style
        Select Case style
            Case Styles.Standard

                chkButton.FlatStyle = System.Windows.Forms.FlatStyle.Standard
                chkButton.BackgroundImage = Nothing
                chkButton.BackColor = Nothing
                chkButton.ForeColor = Nothing

            Case Styles.System

                chkButton.FlatStyle = System.Windows.Forms.FlatStyle.System
                chkButton.BackgroundImage = Nothing
                chkButton.BackColor = Nothing
                chkButton.ForeColor = Nothing

            Case Styles.Custom

                chkButton.FlatStyle = System.Windows.Forms.FlatStyle.Standard
                chkButton.BackgroundImage = _backgroundImage
                chkButton.BackgroundImageLayout = ImageLayout.Stretch
                chkButton.BackColor = _cntBackColor
                chkButton.ForeColor = _cntForeColor

        End Select

        Return True
    End Function

    ''' <summary>
    ''' Loads specific XML layout file
    ''' </summary>
    ''' <param name="moduleName">The name of layout file to load (w/o .xml extension)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function LoadLayoutResource(ByVal moduleName As String) As Boolean
        Try

            'get default variant or specific XML variant (if any)
            Dim nResource As Object

            ' Load the layout at runtime.
            Dim rm As System.Resources.ResourceManager = ResourceProvider.ResourceManager
            ' GetObject returns Nothing for an unknown name, which triggers the fallback. The
            ' resource must be a byte array holding the XML. If neither name exists, the
            ' MemoryStream constructor throws and the error is reported.
            nResource = rm.GetObject(moduleName)

            If (nResource Is Nothing) Then
                'use default xml layout
                nResource = rm.GetObject("en-gb")
            End If

            Dim objStream As New IO.MemoryStream(CType(nResource, Byte()))
            ' The document is created once and reused by later loads.
            If (m_objDocument Is Nothing) Then m_objDocument = New DocumentElement
            ' Clearing drops the rows of the previous layout, so two layouts are never merged.
            m_objDocument.Clear()
            m_objDocument.ReadXml(objStream, System.Data.XmlReadMode.InferSchema)

            If (Not m_objDocument Is Nothing) AndAlso (Not m_objDocument.GetPageTable() Is Nothing) Then
                Dim CmpRowlayout As DocumentElement.PageRow = m_objDocument.GetPageTable().GetChildRowclLayoutByctrlLayout("Shift")
                If Not CmpRowlayout Is Nothing Then
                    IsShiftDb = CType(CmpRowlayout.valuesBool, Boolean)
                End If
            End If

        Catch ex As Exception
            'KO: raise error
            OnErrorLoading(ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Manages key pressed events
    ''' </summary>
    ''' <param name="src"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub handlerClickKey(ByVal src As Object, ByVal e As EventArgs)
        ' The code point is passed as a Keys value unchanged. 'A' (65) arrives as Keys.A, but 'a'
        ' (97) arrives as Keys.NumPad1, so a subscriber gets the character back by converting the
        ' value to Int32. SendKey is raised before the character is appended, so a subscriber
        ' still sees the previous TypedText.
        OnSendKey(CType(CType(src, Button).Tag, Keys))
        TypedText = TypedText & Char.ConvertFromUtf32(CType((CType(src, Button).Tag), Int32))

        'see if special keys must be released and labels reloaded
        Dim ret As Boolean = (btnShift.Checked AndAlso (Not btnCaps.Checked)) OrElse (btnAltGr.Checked)
        btnShift.Checked = False
        btnAltGr.Checked = False

        If (ret = True) Then
            LoadKeysLabels()
        End If
    End Sub

    'MouseEnter: change background color
    Private Sub handlerMouseEnter(ByVal src As Object, ByVal e As EventArgs) _
        Handles btnTab.MouseEnter, btnSpace.MouseEnter, btnCaps.MouseEnter, btnShift.MouseEnter, _
        btnAltGr.MouseEnter, btnCLR.MouseEnter, btnBkspc.MouseEnter, btnEnter.MouseEnter, btnEsc.MouseEnter

        Dim style As Styles = _style

        Select Case style
            Case Styles.Standard
                ' Special keys reach this handler through Handles, and btnCode keys through
                ' AddHandler in LoadKeys.
                CType(src, Control).BackColor = _highlightColor

            Case Styles.System
                CType(src, Control).BackColor = _highlightColor

            Case Styles.Custom
                CType(src, Control).BackColor = _highlightColor

        End Select

    End Sub

    'MouseLeave: reset background color
    Private Sub handlerMouseLeave(ByVal src As Object, ByVal e As EventArgs) _
        Handles btnTab.MouseLeave, btnSpace.MouseLeave, btnCaps.MouseLeave, btnShift.MouseLeave, _
        btnAltGr.MouseLeave, btnCLR.MouseLeave, btnBkspc.MouseLeave, btnEnter.MouseLeave, btnEsc.MouseLeave

        Dim style As Styles = _style
        Select Case style
            Case Styles.Standard
                CType(src, Control).BackColor = Nothing

            Case Styles.System
                CType(src, Control).BackColor = Nothing

            Case Styles.Custom
                ' Custom restores the configured key color, while the other styles return to the
                ' default.
                CType(src, Control).BackColor = _cntBackColor
        End Select

    End Sub

    ''' <summary>
    ''' Bound to Click despite its name. Checked already holds the new state when Click is raised.
    ''' </summary>
    Private Sub btnAltGr_CheckedChanged(ByVal src As Object, ByVal e As EventArgs) Handles btnAltGr.Click
        LoadKeysLabels()
    End Sub

    ''' <summary>
    ''' Shift and Caps Lock exclude each other. By the time Click runs, the CheckBox has already
    ''' toggled Checked. If Caps was down it is released, and the labels need no reload because
    ''' IsShift stays True with Shift now down.
    ''' </summary>
    Private Sub btnShift_CheckedChanged(ByVal src As Object, ByVal e As EventArgs) Handles btnShift.Click
        If (btnCaps.Checked) Then
            'if caps is down: up
            btnCaps.Checked = False
        Else
            LoadKeysLabels()
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the Shift handler: pressing Caps Lock while Shift is down releases Shift and
    ''' keeps the shifted labels.
    ''' </summary>
    Private Sub btnCaps_CheckedChanged(ByVal src As Object, ByVal e As EventArgs) Handles btnCaps.Click
        If (btnShift.Checked) Then
            'if shift is down: up 
            btnShift.Checked = False
        Else
            LoadKeysLabels()
        End If
    End Sub

    'Special buttons

    Private Sub btnBkspc_Click(ByVal src As Object, ByVal e As EventArgs) Handles btnBkspc.Click
        ' Back is sent even when the text is empty; only the removal is guarded.
        OnSendKey(Keys.Back)
        If (TypedText.Length > 0) Then
            TypedText = TypedText.Remove(TypedText.Length - 1, 1)
        End If
    End Sub

    Private Sub btnCLR_Click(ByVal src As Object, ByVal e As EventArgs) Handles btnCLR.Click
        OnSendKey(Keys.Clear)
        TypedText = String.Empty
    End Sub

    Private Sub btnEnter_Click(ByVal src As Object, ByVal e As EventArgs) Handles btnEnter.Click
        OnSendKey(Keys.Return)
    End Sub

    Private Sub btnEsc_Click(ByVal src As Object, ByVal e As EventArgs) Handles btnEsc.Click
        OnSendKey(Keys.Escape)
    End Sub

    Private Sub btnTab_Click(ByVal src As Object, ByVal e As EventArgs) Handles btnTab.Click
        OnSendKey(Keys.Tab)
        ' Unlike Enter and Esc, Tab and Space also change TypedText.
        TypedText = TypedText & vbTab
    End Sub

    Private Sub btnSpace_Click(ByVal src As Object, ByVal e As EventArgs) Handles btnSpace.Click
        OnSendKey(Keys.Space)
        TypedText = TypedText & Chr(32)
    End Sub

    ''' <summary>
    ''' Raises the errors
    ''' </summary>
    ''' <param name="msg"></param>
    ''' <remarks></remarks>
    Private Overloads Sub OnErrorLoading(ByVal msg As String)
        RaiseEvent ErrorLoading(msg)
    End Sub

    ''' <summary>
    ''' Raises the sendkey
    ''' </summary>
    ''' <param name="c"></param>
    ''' <remarks></remarks>
    Private Overloads Sub OnSendKey(ByVal c As Keys)
        RaiseEvent SendKey(c)
    End Sub

End Class
End Namespace

' Groups several Windows Forms controls into one non-visual component, so they can be handled like
' a single control. Writing a property on the array pushes the value to every member through
' reflection in SetProperty, and the designer-facing properties keep the last value in a backing
' field. Calling a method runs it on each member through InvokeMethod. Events work the other way.
' When a control enters the collection and EventsShouldExecute is true, Subscribe attaches one
' protected On... method to each of its events, and that method re-raises the matching event on
' the array with the member as sender. Position and size are read from the bounding rectangle of
' all members, which SurroundingRectangle computes. Each instance also listens to a shared
' ControlArrayDesigner event and detaches from it in Dispose.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Drawing.Design
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices

Namespace Controlli
''' <summary>
''' Controls is the default property and Click the default event, so the designer opens the member
''' list first and a double-click creates a Click handler. ControlArrayDesigner supplies the
''' design-time behaviour, and the toolbox image comes from an embedded Icon.bmp next to this type.
''' </summary>
<System.ComponentModel.DefaultProperty("Controls"), _
System.Drawing.ToolboxBitmap(GetType(ControlArray), "Icon.bmp"), _
System.ComponentModel.Designer(GetType(ControlArrayDesigner)), _
System.ComponentModel.DefaultEvent("Click")> _
Public Class ControlArray
    Inherits System.ComponentModel.Component


    ''' <summary>
    ''' True means members added to the collection get their events relayed. The property is neither
    ''' browsable nor serialized, so every instance starts with relaying switched on.
    ''' </summary>
    Private mEventsShouldExecute As Boolean = True
    ''' <summary>
    ''' WithEvents lets mControls_CollectionChanged follow whatever collection this field holds.
    ''' Assigning a new collection moves the handler to it, and the old collection's changes are no
    ''' longer observed.
    ''' </summary>
    Private WithEvents mControls As ControlCollection
    ''' <summary>
    ''' Each backing field below holds the last value written through its property, and its
    ''' initializer matches the property's DefaultValue so untouched values are not serialized. The
    ''' field does not follow changes made later directly on a member control.
    ''' </summary>
    Private mAllowDrop As Boolean = False
    Private mAccessibleDescription As String = String.Empty
    Private mAccessibleName As String = String.Empty
    Private mAccessibleRole As AccessibleRole = AccessibleRole.Default
    Private mAnchor As AnchorStyles = AnchorStyles.Top Or AnchorStyles.Left
    Private mBackColor As Color = Control.DefaultBackColor
    Private mBackgroundImage As System.Drawing.Image
    Private mCausesValidation As Boolean = True
    Private mContextMenu As ContextMenu
    Private mCursor As Cursor = Cursors.Default
    Private mDock As DockStyle = DockStyle.None
    Private mEnabled As Boolean = True
    ''' <summary>
    ''' This starts as the shared Control.DefaultFont instance itself, which ShouldSerializeFont
    ''' compares by reference rather than by value.
    ''' </summary>
    Private mFont As Font = Control.DefaultFont
    Private mForeColor As Color = Control.DefaultForeColor
    Private mImeMode As Windows.Forms.ImeMode = ImeMode.Inherit
    Private mIsAccessible As Boolean = False
    Private mRightToLeft As RightToLeft = RightToLeft.Inherit
    Private mVisible As Boolean = True

    ''' <summary>
    ''' Only hooks the shared designer notification. Members arrive later through the Controls
    ''' collection, usually from designer-generated code.
    ''' </summary>
    Public Sub New()
        AddHandler ControlArrayDesigner.RightClickSupportChanged, AddressOf ControlArrayDesigner_RightClickSupportChanged
    End Sub
    ''' <summary>
    ''' Builds an array from existing controls in one step. Field initializers have already run
    ''' here, so mEventsShouldExecute is true while the controls are added.
    ''' </summary>
    Public Sub New(ByVal Controls() As Control)
        ' Reading Controls creates the collection lazily and puts it into the WithEvents field, so
        ' any CollectionChanged raised by AddRange already reaches mControls_CollectionChanged and
        ' subscribes the members.
        Me.Controls.AddRange(Controls)
        AddHandler ControlArrayDesigner.RightClickSupportChanged, AddressOf ControlArrayDesigner_RightClickSupportChanged
    End Sub


    ''' <summary>
    ''' Switches event relaying for the whole group on or off at run time, for example to stop Click
    ''' or TextChanged handlers from firing while code fills the controls.
    ''' </summary>
    <System.ComponentModel.Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property [EventsShouldExecute]() As Boolean
        Get
            Return mEventsShouldExecute
        End Get
        Set(ByVal Value As Boolean)

            ' The equality guard matters because AddHandler twice with the same delegate makes
            ' every relayed event fire twice. Setting True when it is already True must do
            ' nothing.
            If Value <> mEventsShouldExecute Then
                Dim c As Control
                For Each c In Me.Controls
                    If Value Then
                        Subscribe(c)
                    Else
                        UnSubscribe(c)
                    End If
                Next
            End If
            ' The flag is stored after the loop. Controls added from then on are checked against
            ' the new value in mControls_CollectionChanged.
            mEventsShouldExecute = Value
        End Set

    End Property


    ''' <summary>
    ''' Content serialization makes the designer write code that fills the existing collection
    ''' instead of assigning a new one, and ControlCollectionEditor provides the editing dialog in
    ''' the property grid.
    ''' </summary>
    <System.ComponentModel.Editor(GetType(ControlCollectionEditor), GetType(UITypeEditor)), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Content), _
    System.ComponentModel.Category("Data")> _
    Public Property Controls() As ControlCollection
        Get
            ' Created on first access, so callers never see Nothing and the collection exists
            ' before the WithEvents handler needs it.
            If mControls Is Nothing Then
                mControls = New ControlCollection
            End If
            Return mControls
        End Get
        Set(ByVal Value As ControlCollection)
            ' Handlers are attached only through CollectionChanged or the EventsShouldExecute
            ' setter. A collection assigned here therefore gets no subscriptions for controls it
            ' already contains.
            mControls = Value
        End Set
    End Property


#Region "EREDITA PROPRIETA' involved with ControlEvents"

    ''' <summary>
    ''' Each event mirrors a Control event of the same name and signature. It fires whenever that
    ''' event fires on any subscribed member, with the member passed as sender.
    ''' </summary>
    Public Shadows Event BackColorChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event BackgroundImageChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event BindingContextChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event CausesValidationChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event ChangeUICues(ByVal sender As Object, ByVal e As System.Windows.Forms.UICuesEventArgs)
    Public Shadows Event Click(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event ContextMenuChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event ControlAdded(ByVal sender As Object, ByVal e As ControlEventArgs)
    Public Shadows Event ControlRemoved(ByVal sender As Object, ByVal e As ControlEventArgs)
    Public Shadows Event CursorChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event DockChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event DoubleClick(ByVal sender As Object, ByVal e As EventArgs)

    Public Shadows Event DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
    Public Shadows Event DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
    Public Shadows Event DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
    Public Shadows Event DragLeave(ByVal sender As Object, ByVal e As EventArgs)

    Public Shadows Event EnabledChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event Enter(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event FontChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event ForeColorChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs)
    Public Shadows Event GotFocus(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event HandleCreated(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event HandleDestroyed(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event HelpRequested(ByVal sender As Object, ByVal e As System.Windows.Forms.HelpEventArgs)
    Public Shadows Event ImeModeChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs)
    Public Shadows Event KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    Public Shadows Event KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Shadows Event KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    Public Shadows Event Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs)
    Public Shadows Event Leave(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event LocationChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event LostFocus(ByVal sender As Object, ByVal e As EventArgs)

    Public Shadows Event MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Shadows Event MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event MouseHover(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Shadows Event MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Shadows Event MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Shadows Event Move(ByVal sender As Object, ByVal e As EventArgs)

    Public Shadows Event Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
    Public Shadows Event ParentChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event QueryAccessibilityHelp(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryAccessibilityHelpEventArgs)
    Public Shadows Event QueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs)
    Public Shadows Event Resize(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event RightToLeftChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event SizeChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event StyleChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event SystemColorsChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event TabIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event TabStopChanged(ByVal sender As Object, ByVal e As EventArgs)

    Public Shadows Event TextChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event Validated(ByVal sender As Object, ByVal e As EventArgs)
    Public Shadows Event Validating(ByVal sender As Object, ByVal e As CancelEventArgs)
    Public Shadows Event VisibleChanged(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Keeps event subscriptions in step with membership, one element per notification. Actions
    ''' other than Add and Remove are ignored.
    ''' </summary>
    Private Sub mControls_CollectionChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs) Handles mControls.CollectionChanged
        ' The element is cast to Control, so the collection is expected to hold only controls.
        Dim c As Control = CType(e.Element, Control)
        ' Added controls are subscribed only while relaying is on. If it is off, the later switch
        ' to True in EventsShouldExecute subscribes them along with the rest.
        If e.Action = System.ComponentModel.CollectionChangeAction.Add AndAlso [EventsShouldExecute] Then
            Subscribe(c)
        End If
        ' Removal always unsubscribes, whatever the flag. RemoveHandler for a delegate that was
        ' never attached does nothing, so a control added while relaying was off is removed
        ' without error.
        If e.Action = System.ComponentModel.CollectionChangeAction.Remove Then
            UnSubscribe(c)
        End If
    End Sub

    ''' <summary>
    ''' Runs when the designer's right-click support setting changes, for every live instance,
    ''' because the event is shared.
    ''' </summary>
    Private Sub ControlArrayDesigner_RightClickSupportChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Drops the cached property and attribute descriptions for this instance so the property
        ' grid reads them again.
        TypeDescriptor.Refresh(Me)
    End Sub

    ''' <summary>
    ''' Each On... method is the target that Subscribe attaches to one member event. It passes the
    ''' member's sender and event arguments through unchanged, so handlers on the array can tell
    ''' which control raised the event by checking sender.
    ''' </summary>
    Protected Sub OnBackColorChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent BackColorChanged(sender, e)
    End Sub

    Protected Sub OnBackgroundImageChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent BackgroundImageChanged(sender, e)
    End Sub

    Protected Sub OnBindingContextChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent BindingContextChanged(sender, e)
    End Sub

    Protected Sub OnCausesValidationChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent CausesValidationChanged(sender, e)
    End Sub

    Protected Sub OnChangeUICues(ByVal sender As Object, ByVal e As System.Windows.Forms.UICuesEventArgs)
        RaiseEvent ChangeUICues(sender, e)
    End Sub

    ''' <summary>
    ''' Click is the default event of the array. A single handler here serves clicks on every
    ''' member, and comparing sender with the members tells which one was clicked.
    ''' </summary>
    Protected Sub OnClick(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent Click(sender, e)
    End Sub

    Protected Sub OnContextMenuChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent ContextMenuChanged(sender, e)
    End Sub

    ''' <summary>
    ''' This relays a child control being added inside a member, such as a panel in the group. It is
    ''' not raised when a control joins the array itself.
    ''' </summary>
    Protected Sub OnControlAdded(ByVal sender As Object, ByVal e As ControlEventArgs)
        RaiseEvent ControlAdded(sender, e)
    End Sub

    Protected Sub OnControlRemoved(ByVal sender As Object, ByVal e As ControlEventArgs)
        RaiseEvent ControlRemoved(sender, e)

    End Sub

    Protected Sub OnCursorChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent CursorChanged(sender, e)
    End Sub

    Protected Sub OnDockChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent DockChanged(sender, e)
    End Sub

    Protected Sub OnDoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent DoubleClick(sender, e)
    End Sub

    Protected Sub OnDragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        RaiseEvent DragDrop(sender, e)
    End Sub

    Protected Sub OnDragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        RaiseEvent DragEnter(sender, e)
    End Sub

    Protected Sub OnDragLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent DragLeave(sender, e)
    End Sub

    Protected Sub OnDragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        RaiseEvent DragOver(sender, e)
    End Sub

    Protected Sub OnEnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent EnabledChanged(sender, e)
    End Sub

    Protected Sub OnEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent Enter(sender, e)
    End Sub

    Protected Sub OnFontChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent FontChanged(sender, e)
    End Sub

    Protected Sub OnForeColorChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent ForeColorChanged(sender, e)
    End Sub

    Protected Sub OnGiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs)
        RaiseEvent GiveFeedback(sender, e)
    End Sub

    Protected Sub OnGotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent GotFocus(sender, e)
    End Sub

    Protected Sub OnHandleCreated(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent HandleCreated(sender, e)
    End Sub

    Protected Sub OnHandleDestroyed(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent HandleDestroyed(sender, e)
    End Sub


    Protected Sub OnHelpRequested(ByVal sender As Object, ByVal e As System.Windows.Forms.HelpEventArgs)
        RaiseEvent HelpRequested(sender, e)
    End Sub

    Protected Sub OnImeModeChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent ImeModeChanged(sender, e)
    End Sub

    Protected Sub OnInvalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs)
        RaiseEvent Invalidated(sender, e)
    End Sub

    Protected Sub OnKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        RaiseEvent KeyDown(sender, e)
    End Sub

    Protected Sub OnKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        RaiseEvent KeyPress(sender, e)
    End Sub

    Protected Sub OnKeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        RaiseEvent KeyUp(sender, e)
    End Sub

    Protected Sub OnLayout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs)
        RaiseEvent Layout(sender, e)
    End Sub

    Protected Sub OnLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent Leave(sender, e)
    End Sub

    Protected Sub OnLocationChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent LocationChanged(sender, e)
    End Sub

    Protected Sub OnLostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent LostFocus(sender, e)
    End Sub

    Protected Sub OnMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        RaiseEvent MouseDown(sender, e)
    End Sub

    Protected Sub OnMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent MouseEnter(sender, e)
    End Sub

    Protected Sub OnMouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent MouseHover(sender, e)
    End Sub

    Protected Sub OnMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent MouseLeave(sender, e)
    End Sub

    Protected Sub OnMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        RaiseEvent MouseMove(sender, e)
    End Sub

    Protected Sub OnMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        RaiseEvent MouseUp(sender, e)
    End Sub

    Protected Sub OnMouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        RaiseEvent MouseWheel(sender, e)
    End Sub

    Protected Sub OnMove(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent Move(sender, e)
    End Sub


    Protected Sub OnPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        RaiseEvent Paint(sender, e)
    End Sub

    Protected Sub OnParentChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent ParentChanged(sender, e)
    End Sub

    Protected Sub OnQueryAccessibilityHelp(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryAccessibilityHelpEventArgs)
        RaiseEvent QueryAccessibilityHelp(sender, e)
    End Sub

    Protected Sub OnQueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs)
        RaiseEvent QueryContinueDrag(sender, e)
    End Sub

    Protected Sub OnResize(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent Resize(sender, e)
    End Sub

    Protected Sub OnRightToLeftChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent RightToLeftChanged(sender, e)
    End Sub

    Protected Sub OnSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent SizeChanged(sender, e)
    End Sub

    Protected Sub OnStyleChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent StyleChanged(sender, e)
    End Sub

    Protected Sub OnSystemColorsChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent SystemColorsChanged(sender, e)
    End Sub

    Protected Sub OnTabIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent TabIndexChanged(sender, e)
    End Sub

    Protected Sub OnTabStopChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent TabStopChanged(sender, e)
    End Sub

    Protected Sub OnTextChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent TextChanged(sender, e)
    End Sub

    Protected Sub OnValidated(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent Validated(sender, e)
    End Sub


    ''' <summary>
    ''' The same CancelEventArgs object is passed on. Setting Cancel in a handler on the array
    ''' cancels validation of the member that raised the event.
    ''' </summary>
    Protected Sub OnValidating(ByVal sender As Object, ByVal e As CancelEventArgs)
        RaiseEvent Validating(sender, e)
    End Sub

    Protected Sub OnVisibleChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent VisibleChanged(sender, e)
    End Sub

#End Region

#Region "EREDITA PROPRIETA'"

    ''' <summary>
    ''' Every property in this region follows one pattern. The setter first pushes the value to all
    ''' current members through SetProperty, then stores it in the backing field, which the getter
    ''' returns.
    ''' </summary>
    <DefaultValue(""), System.ComponentModel.Category("Accessibility")> _
    Public Property AccessibleDescription() As String
        Get
            Return mAccessibleDescription
        End Get
        Set(ByVal Value As String)
            ' If any member lacks the property, SetProperty throws before the field is written, so
            ' the getter keeps the old value. Members earlier in the collection have already
            ' received the new value.
            SetProperty("AccessibleDescription", Value)
            mAccessibleDescription = Value
        End Set
    End Property

    <System.ComponentModel.Category("Accessibility"), System.ComponentModel.DefaultValue("")> _
    Public Overloads Property AccessibleName() As String
        Get
            Return mAccessibleName
        End Get
        Set(ByVal Value As String)
            SetProperty("AccessibleName", Value)
            mAccessibleName = Value
        End Set
    End Property

    <System.ComponentModel.Category("Accessibility"), System.ComponentModel.DefaultValue(GetType(System.Windows.Forms.AccessibleRole), "Default")> _
    Public Property AccessibleRole() As AccessibleRole
        Get
            Return mAccessibleRole
        End Get
        Set(ByVal Value As AccessibleRole)
            SetProperty("AccessibleRole", Value)
            mAccessibleRole = Value
        End Set
    End Property

    ''' <summary>
    ''' Shadows hides any inherited member of the same name, so the property grid shows this
    ''' version.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False), System.ComponentModel.Category("Behavior")> _
    Public Shadows Property AllowDrop() As Boolean
        Get
            Return mAllowDrop
        End Get
        Set(ByVal Value As Boolean)
            SetProperty("AllowDrop", Value)
            mAllowDrop = Value
        End Set
    End Property

    <System.ComponentModel.Category("Layout"), System.ComponentModel.DefaultValue(GetType(System.Windows.Forms.AnchorStyles), "Top, Left")> _
    Public Shadows Property Anchor() As AnchorStyles
        Get
            Return mAnchor
        End Get
        Set(ByVal Value As AnchorStyles)
            SetProperty("Anchor", Value)
            mAnchor = Value
        End Set
    End Property

    ''' <summary>
    ''' No DefaultValue attribute is given here because a Color cannot be written as a constant
    ''' attribute. ShouldSerializeBackColor decides instead whether the designer writes the value.
    ''' </summary>
    <System.ComponentModel.Category("Appearance")> _
    Public Property BackColor() As Color
        Get
            Return mBackColor
        End Get
        Set(ByVal Value As Color)
            SetProperty("BackColor", Value)
            mBackColor = Value
        End Set
    End Property

    ''' <summary>
    ''' The image object is assigned to every member as the same instance, and the backing field
    ''' holds that same reference.
    ''' </summary>
    <System.ComponentModel.Category("Appearance"), System.ComponentModel.DefaultValue(GetType(System.Drawing.Image), "Nothing")> _
    Public Shadows Property BackgroundImage() As Image
        Get
            Return mBackgroundImage
        End Get
        Set(ByVal Value As Image)
            SetProperty("BackgroundImage", Value)
            mBackgroundImage = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the lowest bottom edge among the members. The setter does not move the
    ''' group as a block. It moves each member separately and does not go through SetProperty.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property Bottom() As Integer
        Get
            Return SurroundingRectangle.Bottom
        End Get
        Set(ByVal Value As Integer)
            ' Each member's bottom edge is aligned to Value. With Value 200 and heights 20 and 30,
            ' the tops become 180 and 170, and both controls end at 200.
            Dim c As Control
            For Each c In Me.Controls
                c.Top = Value - c.Height
            Next
        End Set
    End Property

    <System.ComponentModel.Category("Focus"), System.ComponentModel.DefaultValue(True)> _
    Public Shadows Property CausesValidation() As Boolean
        Get
            Return mCausesValidation
        End Get
        Set(ByVal Value As Boolean)
            SetProperty("CausesValidation", Value)
            mCausesValidation = Value
        End Set
    End Property

    ''' <summary>
    ''' This is the bounding rectangle of the members in their parents' coordinates, not a client
    ''' area. It equals DisplayRectangle and is all zeros for an empty array.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ClientRectangle() As Rectangle
        Get
            Return SurroundingRectangle()
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ClientSize() As Size
        Get
            Return SurroundingRectangle.Size
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property ContainsFocus() As Boolean
        Get
            ' True when any member, or a control nested inside one, holds the input focus.
            Return HasFocus
        End Get
    End Property

    <System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(GetType(ContextMenu), "Nothing")> _
    Public Property ContextMenu() As ContextMenu
        Get
            Return mContextMenu
        End Get
        Set(ByVal Value As ContextMenu)
            SetProperty("ContextMenu", Value)
            mContextMenu = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance"), System.ComponentModel.DefaultValue(GetType(Cursor), "Default")> _
    Public Property Cursor() As Cursor
        Get
            Return mCursor
        End Get
        Set(ByVal Value As Cursor)
            SetProperty("Cursor", Value)
            mCursor = Value
        End Set
    End Property

    ''' <summary>
    ''' The same value as ClientRectangle, because the array has no border or padding of its own.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Shadows ReadOnly Property DisplayRectangle() As Rectangle
        Get
            Return SurroundingRectangle()
        End Get
    End Property

    <System.ComponentModel.Category("Layout"), System.ComponentModel.DefaultValue(GetType(DockStyle), "None")> _
    Public Shadows Property Dock() As DockStyle
        Get
            Return mDock
        End Get
        Set(ByVal Value As DockStyle)
            SetProperty("Dock", Value)
            mDock = Value
        End Set
    End Property

    <System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(True)> _
    Public Shadows Property Enabled() As Boolean
        Get
            Return mEnabled
        End Get
        Set(ByVal Value As Boolean)
            SetProperty("Enabled", Value)
            mEnabled = Value
        End Set
    End Property

    ''' <summary>
    ''' Every member gets the same Font instance. Only the reference is kept here, and
    ''' ShouldSerializeFont compares that reference.
    ''' </summary>
    <System.ComponentModel.Category("Appearance")> _
    Public Shadows Property Font() As Font
        Get
            Return mFont
        End Get
        Set(ByVal Value As Font)
            SetProperty("Font", Value)
            mFont = Value
        End Set
    End Property

    <System.ComponentModel.Category("Appearance")> _
    Public Shadows Property ForeColor() As Color
        Get
            Return mForeColor
        End Get
        Set(ByVal Value As Color)
            SetProperty("ForeColor", Value)
            mForeColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Counts the array's members, not the child controls inside them. An empty array returns
    ''' False.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property HasChildren() As Boolean
        Get
            Return Me.Controls.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' The distance from the highest top edge to the lowest bottom edge among the members. It is
    ''' not the height of any single control.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Shadows ReadOnly Property Height() As Integer
        Get
            Return SurroundingRectangle.Height
        End Get
    End Property

    <System.ComponentModel.Category("Behavior"), System.ComponentModel.DefaultValue(GetType(ImeMode), "Inherit")> _
    Public Property ImeMode() As Windows.Forms.ImeMode
        Get
            Return mImeMode
        End Get
        Set(ByVal Value As Windows.Forms.ImeMode)
            SetProperty("ImeMode", Value)
            mImeMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the grid and not serialized. It is still pushed to every member when set from
    ''' code.
    ''' </summary>
    <System.ComponentModel.Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property IsAccessible() As Boolean
        Get
            Return mIsAccessible
        End Get
        Set(ByVal Value As Boolean)
            SetProperty("IsAccessible", Value)
            mIsAccessible = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the leftmost edge of the group. Nothing is cached, so the value always
    ''' reflects the members' current positions.
    ''' </summary>
    <System.ComponentModel.Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Left() As Integer
        Get
            Return SurroundingRectangle.Left
        End Get
        Set(ByVal Value As Integer)
            ' Every member gets this same Left, which lines up their left edges. The group is not
            ' shifted while keeping its layout.
            SetProperty("Left", Value)
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Shadows ReadOnly Property Location() As Point
        Get
            Return SurroundingRectangle.Location
        End Get
    End Property

    ''' <summary>
    ''' The getter returns the rightmost edge among the members. The setter aligns each member's
    ''' right edge instead of moving the group.
    ''' </summary>
    <System.ComponentModel.Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Right() As Integer
        Get
            Return SurroundingRectangle.Right
        End Get
        Set(ByVal Value As Integer)
            Dim c As Control
            For Each c In Me.Controls
                ' With Value 300 and widths 100 and 75, the Left values become 200 and 225, so
                ' both controls end at 300.
                c.Left = Value - c.Width
            Next
        End Set
    End Property

    <System.ComponentModel.Category("Appearance"), System.ComponentModel.DefaultValue(GetType(RightToLeft), "Inherit")> _
    Public Shadows Property RightToLeft() As RightToLeft
        Get
            Return mRightToLeft
        End Get
        Set(ByVal Value As RightToLeft)
            SetProperty("RightToLeft", Value)
            mRightToLeft = Value
        End Set
    End Property

    ''' <summary>
    ''' The width and height of the members' bounding box. It is read-only because no single size
    ''' could be pushed to the members in a meaningful way.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Size() As Size
        Get
            Return SurroundingRectangle.Size
        End Get
    End Property

    ''' <summary>
    ''' Write-only because members can hold different texts, so there is no single value to return.
    ''' The setter gives all of them the same text.
    ''' </summary>
    Public WriteOnly Property Text() As String
        Set(ByVal Value As String)
            SetProperty("Text", Value)
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the highest top edge. The setter gives every member the same Top, which
    ''' lines them up in a row.
    ''' </summary>
    <System.ComponentModel.Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Top() As Integer
        Get
            Return SurroundingRectangle.Top
        End Get
        Set(ByVal Value As Integer)
            SetProperty("Top", Value)
        End Set
    End Property

    ''' <summary>
    ''' The stored value is returned even if a member's Visible was changed directly later.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True), System.ComponentModel.Category("Behavior")> _
    Public Property Visible() As Boolean
        Get
            Return mVisible
        End Get
        Set(ByVal Value As Boolean)
            SetProperty("Visible", Value)
            mVisible = Value
        End Set
    End Property

    ''' <summary>
    ''' The distance from the leftmost left edge to the rightmost right edge among the members.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public Shadows ReadOnly Property Width() As Integer
        Get
            Return SurroundingRectangle.Width
        End Get

    End Property

#End Region

#Region "EREDITA METODI"

    ''' <summary>
    ''' Runs on each member in collection order, so each member comes to the front of its own
    ''' parent's z-order.
    ''' </summary>
    Public Sub BringToFront()
        InvokeMethod("BringToFront", Nothing)
    End Sub

    ''' <summary>
    ''' Checks whether the control is a member of the array, not whether it is nested inside one of
    ''' the members.
    ''' </summary>
    Public Function Contains(ByVal Control As Control) As Boolean
        Return Me.Controls.IndexOf(Control) <> -1
    End Function

    ''' <summary>
    ''' Hides each member through its own Hide method. mVisible is left unchanged, so the Visible
    ''' getter may still return True afterwards.
    ''' </summary>
    Public Shadows Sub Hide()
        InvokeMethod("Hide", Nothing)
    End Sub


    ''' <summary>
    ''' Calls a public method by name on every member in collection order, with args as its argument
    ''' array. Nothing means the method takes no parameters. The members can be of different types
    ''' because the lookup is done per control.
    ''' </summary>
    Public Sub InvokeMethod(ByVal MethodName As String, ByVal args() As Object)
        Dim c As Control
        Dim mi As MethodInfo
        Dim i As Integer
        For i = 0 To Me.Controls.Count - 1
            c = Me.Controls(i)
            ' The lookup is by name only. If the type has more than one public overload with this
            ' name, GetMethod throws AmbiguousMatchException, so only names with a single public
            ' overload work here.
            mi = c.GetType.GetMethod(MethodName)
            If Not mi Is Nothing Then
                ' An exception thrown inside the called method comes back wrapped in
                ' TargetInvocationException, and the remaining members are skipped.
                mi.Invoke(c, args)
            Else
                ' The loop stops at the first member without the method. Members before it have
                ' already run it. For example, with a Button followed by a TextBox, PerformClick
                ' clicks the Button and then throws for the TextBox.
                Throw New ArgumentException("Il Metodo " + MethodName + " non è supportato per il tipo specificato dalla variabile " + c.Name + " che è di tipo " + c.GetType.FullName + ".", "Controlli Grafici")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Repaints each member at once through its own Refresh. The array has no surface of its own to
    ''' redraw.
    ''' </summary>
    Public Shadows Sub Refresh()
        InvokeMethod("Refresh", Nothing)
    End Sub


    Public Sub SendToBack()
        InvokeMethod("SendToBack", Nothing)

    End Sub


    ''' <summary>
    ''' Sets a public property by name on every member in collection order. Every property setter of
    ''' the array goes through here, so any error raised here also blocks that property's backing
    ''' field from being updated.
    ''' </summary>
    Public Sub SetProperty(ByVal PropertyName As String, ByVal Value As Object)
        Dim c As Control
        Dim pi As PropertyInfo
        Dim i As Integer
        For i = 0 To Me.Controls.Count - 1
            c = Me.Controls(i)
            ' The property is looked up on each member's own type, so a group can mix control
            ' types as long as each of them has the property.
            pi = c.GetType.GetProperty(PropertyName)
            If Not pi Is Nothing Then
                ' Value must be assignable to the property's type, otherwise SetValue throws an
                ' ArgumentException. The final Nothing argument is the index list, used only for
                ' indexed properties.
                pi.SetValue(c, Value, Nothing)

            Else
                ' As in InvokeMethod, earlier members keep the new value after this exception, so
                ' the group can be left partly updated.
                Throw New ArgumentException("La Proprieta " + PropertyName + " non è supportato per il tipo specificato dalla variabile " + c.Name + " che è di tipo " + c.GetType.FullName + ".", "Controlli Grafici")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows each member. mVisible is not updated, matching the behaviour of Hide.
    ''' </summary>
    Public Shadows Sub Show()
        InvokeMethod("Show", Nothing)
    End Sub

    ''' <summary>
    ''' Asks each member to paint any invalidated area right away.
    ''' </summary>
    Public Shadows Sub Update()
        InvokeMethod("Update", Nothing)
    End Sub

#End Region

#Region "HELPERS"

    ''' <summary>
    ''' Computes the smallest rectangle that encloses all members, which the geometry getters read.
    ''' The coordinates are each control's own parent-relative values.
    ''' </summary>
    Private Function SurroundingRectangle() As Rectangle
        ' With no members, Exit Function returns a default Rectangle, so Left, Top, Width, Height
        ' and Size all read as zero.
        If Not (Me.Controls.Count > 0) Then Exit Function
        ' The extremes start from the first member, so the loop below starts at index 1.
        Dim minTop As Integer = Me.Controls.Item(0).Top
        Dim maxBottom As Integer = Me.Controls.Item(0).Bottom
        Dim minLeft As Integer = Me.Controls.Item(0).Left
        Dim maxRight As Integer = Me.Controls.Item(0).Right

        Dim i As Integer
        For i = 1 To Me.Controls.Count - 1
            If Me.Controls.Item(i).Top < minTop Then minTop = Me.Controls.Item(i).Top
            If Me.Controls.Item(i).Bottom > maxBottom Then maxBottom = Me.Controls.Item(i).Bottom
            If Me.Controls.Item(i).Left < minLeft Then minLeft = Me.Controls.Item(i).Left
            If Me.Controls.Item(i).Right > maxRight Then maxRight = Me.Controls.Item(i).Right
        Next
        ' For members at (10,20) sized 50x30 and at (40,5) sized 100x10, the extremes are left 10,
        ' top 5, right 140 and bottom 50, which gives Rectangle(10, 5, 130, 45).
        Return New Rectangle(minLeft, minTop, maxRight - minLeft, maxBottom - minTop)
    End Function

    ''' <summary>
    ''' Stops at the first member whose ContainsFocus is true. An empty array returns False.
    ''' </summary>
    Private Function HasFocus() As Boolean
        Dim i As Integer

        For i = 0 To Me.Controls.Count - 1
            If Me.Controls.Item(i).ContainsFocus Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Attaches each relayed event of the control to its On... method. The same method instance is
    ''' shared by all members. Any event added here must also be declared above, given an On...
    ''' method and removed in UnSubscribe, or the array keeps receiving events from controls after
    ''' they are removed.
    ''' </summary>
    Private Sub Subscribe(ByVal ctrl As Control)
        AddHandler ctrl.BackColorChanged, AddressOf OnBackColorChanged
        AddHandler ctrl.BackgroundImageChanged, AddressOf OnBackgroundImageChanged
        AddHandler ctrl.BindingContextChanged, AddressOf OnBindingContextChanged
        AddHandler ctrl.CausesValidationChanged, AddressOf OnCausesValidationChanged
        AddHandler ctrl.ChangeUICues, AddressOf OnChangeUICues
        AddHandler ctrl.Click, AddressOf OnClick
        AddHandler ctrl.ContextMenuChanged, AddressOf OnContextMenuChanged
        AddHandler ctrl.ControlAdded, AddressOf OnControlAdded
        AddHandler ctrl.ControlRemoved, AddressOf OnControlRemoved
        AddHandler ctrl.CursorChanged, AddressOf OnCursorChanged
        AddHandler ctrl.DockChanged, AddressOf OnDockChanged
        AddHandler ctrl.DoubleClick, AddressOf OnDoubleClick
        AddHandler ctrl.DragDrop, AddressOf OnDragDrop
        AddHandler ctrl.DragEnter, AddressOf OnDragEnter
        AddHandler ctrl.DragLeave, AddressOf OnDragLeave
        AddHandler ctrl.DragOver, AddressOf OnDragOver
        AddHandler ctrl.EnabledChanged, AddressOf OnEnabledChanged
        AddHandler ctrl.Enter, AddressOf OnEnter
        AddHandler ctrl.FontChanged, AddressOf OnFontChanged
        AddHandler ctrl.ForeColorChanged, AddressOf OnForeColorChanged
        AddHandler ctrl.GiveFeedback, AddressOf OnGiveFeedback
        AddHandler ctrl.GotFocus, AddressOf OnGotFocus
        AddHandler ctrl.HandleCreated, AddressOf OnHandleCreated
        AddHandler ctrl.HandleDestroyed, AddressOf OnHandleDestroyed
        AddHandler ctrl.HelpRequested, AddressOf OnHelpRequested
        AddHandler ctrl.ImeModeChanged, AddressOf OnImeModeChanged
        AddHandler ctrl.Invalidated, AddressOf OnInvalidated
        AddHandler ctrl.KeyDown, AddressOf OnKeyDown
        AddHandler ctrl.KeyPress, AddressOf OnKeyPress
        AddHandler ctrl.KeyUp, AddressOf OnKeyUp
        AddHandler ctrl.Layout, AddressOf OnLayout
        AddHandler ctrl.Leave, AddressOf OnLeave
        AddHandler ctrl.LocationChanged, AddressOf OnLocationChanged
        AddHandler ctrl.LostFocus, AddressOf OnLostFocus
        AddHandler ctrl.MouseDown, AddressOf OnMouseDown
        AddHandler ctrl.MouseEnter, AddressOf OnMouseEnter
        AddHandler ctrl.MouseHover, AddressOf OnMouseHover
        AddHandler ctrl.MouseLeave, AddressOf OnMouseLeave
        AddHandler ctrl.MouseMove, AddressOf OnMouseMove
        AddHandler ctrl.MouseUp, AddressOf OnMouseUp
        AddHandler ctrl.MouseWheel, AddressOf OnMouseWheel
        AddHandler ctrl.Move, AddressOf OnMove
        AddHandler ctrl.Paint, AddressOf OnPaint
        AddHandler ctrl.ParentChanged, AddressOf OnParentChanged
        AddHandler ctrl.QueryAccessibilityHelp, AddressOf OnQueryAccessibilityHelp
        AddHandler ctrl.QueryContinueDrag, AddressOf OnQueryContinueDrag
        AddHandler ctrl.Resize, AddressOf OnResize
        AddHandler ctrl.RightToLeftChanged, AddressOf OnRightToLeftChanged
        AddHandler ctrl.SizeChanged, AddressOf OnSizeChanged
        AddHandler ctrl.StyleChanged, AddressOf OnStyleChanged
        AddHandler ctrl.SystemColorsChanged, AddressOf OnSystemColorsChanged
        AddHandler ctrl.TabIndexChanged, AddressOf OnTabIndexChanged
        AddHandler ctrl.TabStopChanged, AddressOf OnTabStopChanged
        AddHandler ctrl.TextChanged, AddressOf OnTextChanged
        AddHandler ctrl.Validated, AddressOf OnValidated
        AddHandler ctrl.Validating, AddressOf OnValidating
        AddHandler ctrl.VisibleChanged, AddressOf OnVisibleChanged
    End Sub

    ''' <summary>
    ''' Must mirror Subscribe exactly. RemoveHandler matches the same method on this instance, so it
    ''' detaches only the handlers this array attached and leaves other subscribers of the control
    ''' in place.
    ''' </summary>
    Private Sub UnSubscribe(ByVal ctrl As Control)
        RemoveHandler ctrl.BackColorChanged, AddressOf OnBackColorChanged
        RemoveHandler ctrl.BackgroundImageChanged, AddressOf OnBackgroundImageChanged
        RemoveHandler ctrl.BindingContextChanged, AddressOf OnBindingContextChanged
        RemoveHandler ctrl.CausesValidationChanged, AddressOf OnCausesValidationChanged
        RemoveHandler ctrl.ChangeUICues, AddressOf OnChangeUICues
        RemoveHandler ctrl.Click, AddressOf OnClick
        RemoveHandler ctrl.ContextMenuChanged, AddressOf OnContextMenuChanged
        RemoveHandler ctrl.ControlAdded, AddressOf OnControlAdded
        RemoveHandler ctrl.ControlRemoved, AddressOf OnControlRemoved
        RemoveHandler ctrl.CursorChanged, AddressOf OnCursorChanged
        RemoveHandler ctrl.DockChanged, AddressOf OnDockChanged
        RemoveHandler ctrl.DoubleClick, AddressOf OnDoubleClick
        RemoveHandler ctrl.DragDrop, AddressOf OnDragDrop
        RemoveHandler ctrl.DragEnter, AddressOf OnDragEnter
        RemoveHandler ctrl.DragLeave, AddressOf OnDragLeave
        RemoveHandler ctrl.DragOver, AddressOf OnDragOver
        RemoveHandler ctrl.EnabledChanged, AddressOf OnEnabledChanged
        RemoveHandler ctrl.Enter, AddressOf OnEnter
        RemoveHandler ctrl.FontChanged, AddressOf OnFontChanged
        RemoveHandler ctrl.ForeColorChanged, AddressOf OnForeColorChanged
        RemoveHandler ctrl.GiveFeedback, AddressOf OnGiveFeedback
        RemoveHandler ctrl.GotFocus, AddressOf OnGotFocus
        RemoveHandler ctrl.HandleCreated, AddressOf OnHandleCreated
        RemoveHandler ctrl.HandleDestroyed, AddressOf OnHandleDestroyed
        RemoveHandler ctrl.HelpRequested, AddressOf OnHelpRequested
        RemoveHandler ctrl.ImeModeChanged, AddressOf OnImeModeChanged
        RemoveHandler ctrl.Invalidated, AddressOf OnInvalidated
        RemoveHandler ctrl.KeyDown, AddressOf OnKeyDown
        RemoveHandler ctrl.KeyPress, AddressOf OnKeyPress
        RemoveHandler ctrl.KeyUp, AddressOf OnKeyUp
        RemoveHandler ctrl.Layout, AddressOf OnLayout
        RemoveHandler ctrl.Leave, AddressOf OnLeave
        RemoveHandler ctrl.LocationChanged, AddressOf OnLocationChanged
        RemoveHandler ctrl.LostFocus, AddressOf OnLostFocus
        RemoveHandler ctrl.MouseDown, AddressOf OnMouseDown
        RemoveHandler ctrl.MouseEnter, AddressOf OnMouseEnter
        RemoveHandler ctrl.MouseHover, AddressOf OnMouseHover
        RemoveHandler ctrl.MouseLeave, AddressOf OnMouseLeave
        RemoveHandler ctrl.MouseMove, AddressOf OnMouseMove
        RemoveHandler ctrl.MouseUp, AddressOf OnMouseUp
        RemoveHandler ctrl.MouseWheel, AddressOf OnMouseWheel
        RemoveHandler ctrl.Move, AddressOf OnMove
        RemoveHandler ctrl.Paint, AddressOf OnPaint
        RemoveHandler ctrl.ParentChanged, AddressOf OnParentChanged
        RemoveHandler ctrl.QueryAccessibilityHelp, AddressOf OnQueryAccessibilityHelp
        RemoveHandler ctrl.QueryContinueDrag, AddressOf OnQueryContinueDrag
        RemoveHandler ctrl.Resize, AddressOf OnResize
        RemoveHandler ctrl.RightToLeftChanged, AddressOf OnRightToLeftChanged
        RemoveHandler ctrl.SizeChanged, AddressOf OnSizeChanged
        RemoveHandler ctrl.StyleChanged, AddressOf OnStyleChanged
        RemoveHandler ctrl.SystemColorsChanged, AddressOf OnSystemColorsChanged
        RemoveHandler ctrl.TabIndexChanged, AddressOf OnTabIndexChanged
        RemoveHandler ctrl.TabStopChanged, AddressOf OnTabStopChanged
        RemoveHandler ctrl.TextChanged, AddressOf OnTextChanged
        RemoveHandler ctrl.Validated, AddressOf OnValidated
        RemoveHandler ctrl.Validating, AddressOf OnValidating
        RemoveHandler ctrl.VisibleChanged, AddressOf OnVisibleChanged


    End Sub
#End Region

    ''' <summary>
    ''' Found by name by the designer. BackColor is written to code only when it differs in value
    ''' from the standard control background colour.
    ''' </summary>
    Private Function ShouldSerializeBackColor() As Boolean

        Return Not mBackColor.Equals(Control.DefaultBackColor)
    End Function

    Private Function ShouldSerializeFont() As Boolean
        ' This compares references, so any Font object other than the shared default instance is
        ' serialized, even one with the same family and size.
        Return mFont IsNot Control.DefaultFont
    End Function

    Private Function ShouldSerializeForeColor() As Boolean
        Return Not mForeColor.Equals(Control.DefaultForeColor)
    End Function

    ''' <summary>
    ''' The shared designer event would otherwise keep a reference to this instance for the life of
    ''' the application. Member controls are neither unsubscribed nor disposed here.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            RemoveHandler ControlArrayDesigner.RightClickSupportChanged, AddressOf ControlArrayDesigner_RightClickSupportChanged
        End If
        ' The base Component.Dispose removes the component from its container and raises Disposed.
        MyBase.Dispose(disposing)
    End Sub


End Class
End Namespace

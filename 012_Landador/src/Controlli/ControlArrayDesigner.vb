Imports System.Drawing.Design
Imports System.Windows.Forms.Design
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Windows.Forms

Namespace Controlli

''' <summary>
''' Design-time designer for ControlArray. It keeps Visible and Enabled on the designer so the
''' component stays usable on the surface, and it offers the collection editor verb and a toggle
''' verb. At most one designer instance owns the right-click verb at a time.
''' </summary>
Public Class ControlArrayDesigner
    Inherits ComponentDesigner

    ''' <summary>
    ''' Shared by every ControlArrayDesigner, so only one instance can hold right-click support.
    ''' Nothing means no instance holds it.
    ''' </summary>
    Private Shared _CtrlArrayDesigner As ControlArrayDesigner

    ''' <summary>
    ''' Shadow property: the grid edits this value instead of the component's own Enabled, which
    ''' Initialize forces to True.
    ''' </summary>
    Public Shadows Property Enabled() As Boolean
        Get
            Return CType(Me.ShadowProperties(ResourceStrings.GetString(207404569)), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Me.ShadowProperties(ResourceStrings.GetString(207404569)) = Value
        End Set
    End Property

    Private _Locked As Boolean
    Public Property Locked() As Boolean
        Get
            Return _Locked
        End Get
        Set(ByVal Value As Boolean)
            _Locked = Value
            ' Applies the value only to the controls in the group at this moment.
            SetLockedState(Value)
        End Set
    End Property

    Public Shadows Property Visible() As Boolean
        Get
            Return CType(Me.ShadowProperties(ResourceStrings.GetString(207404702)), Boolean)
        End Get
        Set(ByVal Value As Boolean)
            Me.ShadowProperties(ResourceStrings.GetString(207404702)) = Value
        End Set
    End Property

    <DesignOnly(True), RefreshProperties(RefreshProperties.All)> _
    Public Property RightClickSupport() As Boolean
        Get
            ' True only for the instance stored in the shared field.
            Return _CtrlArrayDesigner Is Me
        End Get
        Set(ByVal Value As Boolean)
            ' Verbs(1) is the toggle verb created second in Verbs. The previous owner's check mark
            ' is cleared so only one instance shows it checked.
            If Value = True Then
                If _CtrlArrayDesigner IsNot Nothing Then
                    _CtrlArrayDesigner.Verbs(1).Checked = False
                End If
                _CtrlArrayDesigner = Me
                Me.Verbs(1).Checked = True
            Else
                If _CtrlArrayDesigner Is Me Then
                    If VerbsAreLoaded() Then CommandHandler.RemoveCommand(_myMenuCommand)
                    _myMenuCommand = Nothing
                    _CtrlArrayDesigner = Nothing
                End If
                Me.Verbs(1).Checked = False
            End If
            ' Raised on every set, even when the value does not change.
            RaiseEvent RightClickSupportChanged(Me, New EventArgs)
        End Set
    End Property

    Public Overrides Sub Initialize(ByVal component As IComponent)
        MyBase.Initialize(component)
        ' Each instance listens to selection changes, but the handler acts only for the
        ' right-click owner.
        AddHandler SelectionService.SelectionChanging, AddressOf SelectionService_SelectionChanging
        ' The first designer to initialize while no owner exists takes right-click support.
        If _CtrlArrayDesigner Is Nothing Then RightClickSupport = True
        Dim CtrlArray As ControlArray
        CtrlArray = CType(component, ControlArray)
        ' forzo la visible e la enabled del componente in modo da poter
        ' chiamare il drag proprio 
        Visible = CtrlArray.Visible
        Me.Enabled = CtrlArray.Enabled
        CtrlArray.Visible = True
        CtrlArray.Enabled = True
        CtrlArray = Nothing
    End Sub

    Protected Overrides Sub PreFilterProperties(ByVal properties As System.Collections.IDictionary)
        MyBase.PreFilterProperties(properties)
        ' Replaces the Visible and Enabled descriptors with ones bound to the designer. The
        ' property grid then reads and writes the shadow properties.
        properties(ResourceStrings.GetString(207404702)) = TypeDescriptor.CreateProperty(GetType(ControlArrayDesigner), CType(properties(ResourceStrings.GetString(207404702)), PropertyDescriptor))
        properties(ResourceStrings.GetString(207404569)) = TypeDescriptor.CreateProperty(GetType(ControlArrayDesigner), CType(properties(ResourceStrings.GetString(207404569)), PropertyDescriptor))
        ' Adds design-only Boolean properties backed by designer properties of the same name.
        properties(ResourceStrings.GetString(207404923)) = TypeDescriptor.CreateProperty(GetType(ControlArrayDesigner), ResourceStrings.GetString(207404923), GetType(Boolean), CategoryAttribute.Design, DesignOnlyAttribute.Yes)
        properties(ResourceStrings.GetString(207404904)) = TypeDescriptor.CreateProperty(GetType(ControlArrayDesigner), ResourceStrings.GetString(207404904), GetType(Boolean), CategoryAttribute.Design, DesignOnlyAttribute.Yes)
    End Sub

    Private _Verbs As DesignerVerbCollection
    Public Overrides ReadOnly Property Verbs() As System.ComponentModel.Design.DesignerVerbCollection
        Get
            If _Verbs Is Nothing Then
                ' Created once, lazily. The toggle verb must stay at index 1 because
                ' RightClickSupport refers to Verbs(1).
                _Verbs = New DesignerVerbCollection((New DesignerVerb() {New DesignerVerb(ResourceStrings.GetString(207404944), New EventHandler(AddressOf CollectionCopyEditorData)), New DesignerVerb(ResourceStrings.GetString(207404986), New EventHandler(AddressOf TurnOnOffHotSupport))}))
            End If
            Return _Verbs
        End Get
    End Property

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the owner may have added a command, and it is removed only if the command service
        ' still holds it.
        If RightClickSupport AndAlso VerbsAreLoaded() Then
            CommandHandler.RemoveCommand(_myMenuCommand)
            _myMenuCommand = Nothing
        End If
        ' Without this a disposed designer would keep receiving selection events.
        RemoveHandler SelectionService.SelectionChanging, AddressOf SelectionService_SelectionChanging
        If RightClickSupport Then
            ' Frees ownership so a later designer can claim it in Initialize.
            _CtrlArrayDesigner = Nothing
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Sub SelectionService_SelectionChanging(ByVal sender As Object, ByVal e As EventArgs)
        If RightClickSupport Then

            Dim cmndHandler As IMenuCommandService = CommandHandler

            Dim selctnServce As ISelectionService = SelectionService

            ' If the command was previously added to the VS.NET Shell command handler
            ' then we need to remove it.  This is to restore the original right
            ' click handler.
            If VerbsAreLoaded() Then
                ' Removing the previous verb first keeps at most one added command registered.
                cmndHandler.RemoveCommand(_myMenuCommand)
            End If

            ' if the form or the control array are selected no need to add the Verb
            ' because the ControlArray will put its owns verbs under the form!
            Dim theComp As IComponent = Component.Site.Container.Components(0)
            ' No verb is added when the form or the array itself is selected. The reference is
            ' cleared so VerbsAreLoaded returns False.
            If selctnServce.GetComponentSelected(theComp) OrElse selctnServce.GetComponentSelected(Component) Then
                _myMenuCommand = Nothing
            Else
                ' Then I'll need to ensure that the controls chosen are always ControlArray elements
                ' otherwise the command will not add anything. 
                ' Usually I'll accept ONLY the right-click invocation by a single
                ' ControlArray (no group selection allowed).
                ' When the advanced selection mode if enabled, we can accept multiple controls to be selected,
                ' but ONLY of ControlArray elements
                ' All the remaining controls present in other component will be ignored when the 
                ' multi and advanced mode are both enabled
                _myMenuCommand = GetVerbCommand(selctnServce.SelectionCount, selctnServce.GetSelectedComponents())
                cmndHandler.AddCommand(_myMenuCommand)
            End If
        End If
    End Sub


    Public Shared Event RightClickSupportChanged As EventHandler

    Private Sub AddRemoveControlFromGrid(ByVal sender As Object, ByVal e As EventArgs)
        ' Edits a copy. The component's list changes only through the descriptor SetValue below,
        ' so the designer is notified of the change.
        Dim tempCtrlList As ControlCollection = CType(MyBase.Component, ControlArray).Controls.Clone
        Dim cmndHandler As IMenuCommandService = CommandHandler
        Dim selctnServce As ISelectionService = SelectionService

        ' Rimuove dalla lista e/o inserisce nella lista tutti gli oggetti appartenenti alla selezione
        Dim ctrl As System.Windows.Forms.Control
        ' Toggles membership. Example: list {A, B} and selection {B, C} give {A, C}.
        For Each obj As Object In selctnServce.GetSelectedComponents
            ctrl = TryCast(obj, System.Windows.Forms.Control)
            If ctrl Is Nothing Then Continue For
            If tempCtrlList.IndexOf(ctrl) = -1 Then
                tempCtrlList.Add(ctrl)
            Else
                tempCtrlList.Remove(ctrl)
            End If
        Next

        TypeDescriptor.GetProperties(GetType(ControlArray)).Item(ResourceStrings.GetString(207405020)).SetValue(MyBase.Component, tempCtrlList)
        ' Rebuilds the verb so its caption matches the new membership.
        If RightClickSupport Then
            cmndHandler.RemoveCommand(_myMenuCommand)
            _myMenuCommand = GetVerbCommand(selctnServce.SelectionCount, selctnServce.GetSelectedComponents())
            cmndHandler.AddCommand(_myMenuCommand)
        End If
    End Sub

    Private Sub CollectionCopyEditorData(ByVal sender As Object, ByVal e As EventArgs)
        Dim editor As New ControlCollectionEditorDialog(CType(Me.Component, ControlArray))


        ' The dialog edits a copy. Cancel leaves the component's list untouched.
        editor.ControlList = CType(MyBase.Component, ControlArray).Controls.Clone
        If editor.ShowDialog() = DialogResult.OK Then
            TypeDescriptor.GetProperties(GetType(ControlArray)).Item(ResourceStrings.GetString(207405020)).SetValue(MyBase.Component, editor.ControlList)
        End If
        editor.Dispose()
    End Sub

    Private Sub TurnOnOffHotSupport(ByVal sender As Object, ByVal e As EventArgs)
        RightClickSupport = Not RightClickSupport
    End Sub


    Private Sub SetLockedState(ByVal Locked As Boolean)
        Dim ctrl As System.Windows.Forms.Control
        For Each ctrl In CType(MyBase.Component, ControlArray).Controls
            CType(TypeDescriptor.GetProperties(ctrl).Item(ResourceStrings.GetString(207404923)), PropertyDescriptor).SetValue(ctrl, Locked)
        Next
    End Sub

    ''' <summary>
    ''' Builds the caption from the selection. Multi-selection state: 1 means no selected control is
    ''' a member, 2 means all are, 3 means mixed. Example: {member, non-member} goes 2, then 3, and
    ''' the loop exits. With an empty selection the state stays 0, no case matches and the heading
    ''' stays empty.
    ''' </summary>
    Private Function GetVerbCommand(ByVal Selectioncount As Integer, ByVal selection As ICollection) As DesignerVerb
        Dim MyComponent As IComponent
        Dim strHeading As String = String.Empty
        Dim byteInstCount As Byte = 0


        If Selectioncount = 1 Then
            For Each MyComponent In selection
                If Not TypeOf MyComponent Is System.Windows.Forms.Control Then Continue For
                ' La variabile "strHeading" è usata per visualizzare nel menù "CollectionCopy" il testo
                ' giusto: 'Aggiungi/Rimuovi',  etc... solo se c'è solo un oggetto in selezione.

                ' Solo se c'è 1 oggetto in selezione allora verifico se è già presente
                ' nella ControlArray per visualizzare 'Aggiungi' se non esso
                ' , 'Remove' se è già presente nella ControlArray, così come mostrato
                ' anche dalle readonly property elencate nel PData mentre solo
                ' il testo "Copia/Ricopia da: controllo/i" viene visualizzato se c'è un multi controllo
                ' in selezione!
                If CType(MyBase.Component, ControlArray).Controls.IndexOf(CType(MyComponent, System.Windows.Forms.Control)) = -1 Then
                    strHeading = ResourceStrings.GetString(207405011)
                Else
                    strHeading = ResourceStrings.GetString(207404992)
                End If
            Next
        Else
            For Each MyComponent In selection
                If Not TypeOf MyComponent Is System.Windows.Forms.Control Then Continue For
                If CType(MyBase.Component, ControlArray).Controls.IndexOf(CType(MyComponent, System.Windows.Forms.Control)) = -1 Then
                    If byteInstCount = 2 Then
                        byteInstCount = 3
                        GoTo ElaboraValore
                    Else
                        byteInstCount = 1
                    End If
                Else
                    If byteInstCount = 1 Then
                        byteInstCount = 3
                        GoTo ElaboraValore
                    Else
                        byteInstCount = 2
                    End If
                End If
            Next

ElaboraValore:
            Select Case byteInstCount
                Case 1
                    strHeading = ResourceStrings.GetString(207405011)
                Case 2
                    strHeading = ResourceStrings.GetString(207404992)
                Case 3
                    ' the selection is composed by more than 1 Control, and I'am not sure
                    ' which is going to be added/removed. This is why the Verb heading is without it!
                    strHeading = ResourceStrings.GetString(207405042)
            End Select
        End If

        ' The caption combines the component's site name with the heading.
        Return New DesignerVerb(String.Format(ResourceStrings.GetString(207405028), Me.Component.Site.Name, strHeading), New EventHandler(AddressOf AddRemoveControlFromGrid))
    End Function

    ' Return current designer command handler
    Private Function CommandHandler() As IMenuCommandService
        Return CType(MyBase.GetService(GetType(IMenuCommandService)), IMenuCommandService)
    End Function

    ' Return current designer selection service object
    Private Function SelectionService() As ISelectionService
        Return CType(MyBase.GetService(GetType(ISelectionService)), ISelectionService)
    End Function

    ' Need to keep a reference to current right click verb command
    ' to remove it if the context changes on the next right click.
    Private Shared _myMenuCommand As DesignerVerb


    ' Helper function to determine if we need remove an already existing
    ' Verb command menuitem.
    Private Function VerbsAreLoaded() As Boolean
        ' Also False when the command service no longer holds the command.
        If _myMenuCommand Is Nothing OrElse CommandHandler.FindCommand(_myMenuCommand.CommandID) Is Nothing Then Return False
        Return True
    End Function

End Class
End Namespace

' Defines a panel that serves as one wizard page. It holds the page's two header captions, its
' style, its Back/Next links and the flags for its navigation buttons. Each appearance setter
' raises ItemChanged. Each button setter raises its own event carrying the new flag, so a listener
' such as the page collection, which forwards these events, can react without polling. Setting the
' Back/Next links raises nothing. Any docking is undone as soon as it is applied.
Option Explicit On
Option Strict On

Namespace Controlli
      
      <Serializable(), System.ComponentModel.ToolboxItem(False)> _
      Public Class WizardPage
            Inherits System.Windows.Forms.Panel
            
            ' whether the page is selected in the property grid
            Private mSelected As Boolean = False
            
            ' text
            Private mText As String = "Page Title"
            
            ' sub text
            Private mSubText As String = "Page Sub Title"
            
            ' whether the page should be visible in design mode
            Private mVisible As Boolean = False
            
            ''' <summary>
            ''' The initial values here and on the button flags below match the DefaultValue
            ''' attributes on their properties, so the designer treats a fresh page as unchanged and
            ''' does not serialize these settings.
            ''' </summary>
            Private mPageStyle As WizardPageStyle = WizardPageStyle.Interior
            
            Private mHasPreviousButton As Boolean = True
            Private mHasNextButton As Boolean = True
            Private mIsFinishButton As Boolean = False
            Private mHasCancelButton As Boolean = True
            
            ''' <summary>
            ''' Nothing means no link in that direction. The setters refuse only a link from the
            ''' page to itself, so a longer loop such as A→B→A is accepted.
            ''' </summary>
            Private mPreviousPage As WizardPage = Nothing
            Private mNextPage As WizardPage = Nothing
            
            <System.ComponentModel.Category("Appearance"), System.ComponentModel.Localizable(True), System.ComponentModel.Description("Main Header caption for pages with interior Pagestyle.")> _
            Public Property HeaderCaption() As String
                  Get
                        Return mText
                  End Get
                  Set(ByVal Value As String)
                        mText = Value
                        ' Raised on every assignment, even when the value is unchanged, with this
                        ' page as sender so a collection listener can tell which page changed.
                        OnItemChanged(Me, New EventArgs)
                  End Set
            End Property
            
            <System.ComponentModel.Category("Appearance"), System.ComponentModel.Localizable(True), System.ComponentModel.Description("Sub header caption for pages with interior Pagestyle.")> _
            Public Property SubHeaderCaption() As String
                  Get
                        Return mSubText
                  End Get
                  Set(ByVal Value As String)
                        mSubText = Value
                        ' The sub caption reports through the same ItemChanged event as the main
                        ' caption, so a listener cannot tell from the event which caption changed.
                        OnItemChanged(Me, New EventArgs)
                  End Set
            End Property
            
            <System.ComponentModel.DefaultValue(GetType(WizardPageStyle), "Interior"), System.ComponentModel.Category("Appearance"), System.ComponentModel.Description("Sets the page Style (Interior or Exterior)")> _
            Public Property PageStyle() As WizardPageStyle
                  Get
                        Return mPageStyle
                  End Get
                  Set(ByVal Value As WizardPageStyle)
                        mPageStyle = Value
                        ' The style change also goes through ItemChanged, which carries plain
                        ' EventArgs, so listeners must reread the properties to learn what
                        ' changed.
                        OnItemChanged(Me, New EventArgs)
                  End Set
            End Property
            
            <System.ComponentModel.DefaultValue(GetType(WizardPage), Nothing), System.ComponentModel.Category("Paging"), System.ComponentModel.Description("The page to move to when the user presses the Back button.")> _
            Public Property PreviousPage() As WizardPage
                  Get
                        Return mPreviousPage
                  End Get
                  Set(ByVal Value As WizardPage)
                        ' The comparison is by reference, so only this exact page is refused.
                        ' Nothing clears the link, and any other page is stored as is.
                        If Value Is Me Then
                              Throw New ArgumentException("Not a good idea!")
                        End If
                        
                        ' Unlike the appearance setters, no event is raised here, so listeners
                        ' only see a new link when they next read the property.
                        mPreviousPage = Value
                  End Set
            End Property
            
            <System.ComponentModel.DefaultValue(GetType(WizardPage), Nothing), System.ComponentModel.Category("Paging"), System.ComponentModel.Description("The page to move to when the user presses the Next button.")> _
            Public Property NextPage() As WizardPage
                  Get
                        Return mNextPage
                  End Get
                  Set(ByVal Value As WizardPage)
                        If Value Is Me Then
                              ' The same self-reference rule as the Back link applies, with the
                              ' same exception.
                              Throw New ArgumentException("Not a good idea!")
                        End If
                        
                        mNextPage = Value
                  End Set
            End Property
            
            
            <System.ComponentModel.DefaultValue(True), System.ComponentModel.Category("Buttons"), System.ComponentModel.Description("Enables/Disables The Next Button")> _
            Public Property HasNextButton() As Boolean
                  Get
                        Return mHasNextButton
                  End Get
                  Set(ByVal Value As Boolean)
                        mHasNextButton = Value
                        ' The new flag travels as bEnabled. It is raised even when the value did
                        ' not change.
                        OnNextButtonStateChange(Me, Value)
                  End Set
            End Property
            
            <System.ComponentModel.DefaultValue(True), System.ComponentModel.Category("Buttons"), System.ComponentModel.Description("Enables/Disables The Previous Button")> _
            Public Property HasPreviousButton() As Boolean
                  Get
                        Return mHasPreviousButton
                  End Get
                  Set(ByVal Value As Boolean)
                        mHasPreviousButton = Value
                        OnPreviousButtonStateChange(Me, Value)
                  End Set
            End Property
            
            <System.ComponentModel.DefaultValue(False), System.ComponentModel.Category("Buttons"), System.ComponentModel.Description("Il tasto Next diventa il tasto Finish.")> _
            Public Property IsFinishButton() As Boolean
                  Get
                        Return mIsFinishButton
                  End Get
                  Set(ByVal Value As Boolean)
                        mIsFinishButton = Value
                        ' The flag is passed in the parameter named bEnabled, but here it means
                        ' the Next button acting as Finish rather than being enabled.
                        OnIsFinishButtonChange(Me, Value)
                  End Set
            End Property
            
            <System.ComponentModel.DefaultValue(True), System.ComponentModel.Category("Buttons"), System.ComponentModel.Description("Enables/Disables The Cancel Button")> _
            Public Property HasCancelButton() As Boolean
                  Get
                        Return mHasCancelButton
                  End Get
                  Set(ByVal Value As Boolean)
                        mHasCancelButton = Value
                        OnCancelButtonStateChange(Me, Value)
                  End Set
            End Property
            ''' <summary>
            ''' For every event below, the sender is whatever the matching On method receives. The
            ''' property setters in this class always pass Me.
            ''' </summary>
            Public Event ItemChanged(ByVal sender As Object, ByVal e As EventArgs)
            Public Event CancelButtonStateChange(ByVal sender As Object, ByVal bEnabled As Boolean)
            Public Event NextButtonStateChange(ByVal sender As Object, ByVal bEnabled As Boolean)
            Public Event PreviousButtonStateChange(ByVal sender As Object, ByVal bEnabled As Boolean)
            Public Event IsFinishButtonChange(ByVal sender As Object, ByVal bEnabled As Boolean)
            
            ' events that get raised when properties change
            Protected Friend Sub OnItemChanged(ByVal sender As Object, ByVal e As EventArgs)
                  RaiseEvent ItemChanged(sender, e)
            End Sub
            
            Protected Friend Sub OnCancelButtonStateChange(ByVal sender As Object, ByVal bEnabled As Boolean)
                  RaiseEvent CancelButtonStateChange(sender, bEnabled)
            End Sub
            
            Protected Friend Sub OnNextButtonStateChange(ByVal sender As Object, ByVal bEnabled As Boolean)
                  RaiseEvent NextButtonStateChange(sender, bEnabled)
            End Sub
            
            Protected Friend Sub OnPreviousButtonStateChange(ByVal sender As Object, ByVal bEnabled As Boolean)
                  RaiseEvent PreviousButtonStateChange(sender, bEnabled)
            End Sub
            
            
            Protected Friend Sub OnIsFinishButtonChange(ByVal sender As Object, ByVal bEnabled As Boolean)
                  RaiseEvent IsFinishButtonChange(sender, bEnabled)
            End Sub
            
            Protected Overrides Sub OnDockChanged(ByVal e As EventArgs)
                  ' Any Dock value set by code or the designer is reset to None at once, so the
                  ' page keeps its explicit bounds. MyBase.OnDockChanged is not called, so
                  ' DockChanged subscribers of this page are not notified.
                  Dock = System.Windows.Forms.DockStyle.None
            End Sub
            
            
      End Class
      
End Namespace

' A Windows Forms wizard control that hosts a collection of WizardPage controls, shows one page at
' a time and drives the Back, Next/Finish, Cancel and Help buttons around it. mCurrentItem is the
' shared index of the shown page. Navigation code changes it and then calls LayoutPages, which
' runs ConfiguraPulsanti for button text and visibility, sizes every page by its Exterior or
' Interior style, shows only the current page and switches between the header panel and the margin
' picture. Handlers for the collection's events keep child controls and buttons in step with the
' page list, and in design mode they keep the designer's selection on the current page. Moving
' forward or back raises a cancelable BeforeMove event first and a Click event after the move.
Imports System.ComponentModel

Namespace Controlli

    <Serializable(), _
    ToolboxItem(True), _
    ToolboxBitmap(GetType(Wizard)), _
    Designer(GetType(Landador.Controlli.Design.WizardTemplateDesigner), GetType(System.ComponentModel.Design.IDesigner))> _
    Public Class Wizard

        ''' <summary>
        ''' WithEvents lets the Handles clauses below subscribe to this collection's events;
        ''' assigning another collection through Pages moves those subscriptions to the new
        ''' instance.
        ''' </summary>
        Private WithEvents mColPages As New WizardPageCollection
        Private mSelectedItem As WizardPage = Nothing
        ''' <summary>
        ''' Zero-based index into Pages of the page on show, left at 0 when the collection is empty.
        ''' CurrentPage reads through it, so each change is followed by LayoutPages to bring page
        ''' visibility and buttons in line.
        ''' </summary>
        Private mCurrentItem As Integer

        Private mHeaderPicture As System.Drawing.Image
        Private mHeaderSmallPicture As System.Drawing.Image
        Private mHeaderTitle As String = "HeaderTitle"
        Private mHeaderSubHeading As String = "HeaderSubHeading"

        ''' <summary>
        ''' Next and Finish texts are kept in fields because btnNext shows one or the other;
        ''' ConfiguraPulsanti copies the right one onto the button for each page.
        ''' </summary>
        Private mFinishText As String = "Finish"
        Private mNextText As String = "Next >"

#Region "Events"

        Public Event ClickNext As WizardPageEventHandler
        Public Event BeforeMoveNext As WizardPageCancelEventHandler
        Public Event ClickBack As WizardPageEventHandler
        Public Event BeforeMoveBack As WizardPageCancelEventHandler
        Public Event ClickCancel As EventHandler
        Public Event ClickFinish As EventHandler
        Public Event ClickHelp As EventHandler

#End Region

        Public Sub New()
            MyBase.New()
            InitializeComponent()
            ' ResizeRedraw repaints the whole control on every resize, and UserPaint with
            ' AllPaintingInWmPaint and DoubleBuffer paints in one buffered pass; UpdateStyles
            ' applies the new styles to the existing window.
            Me.SetStyle(ControlStyles.ResizeRedraw, True)
            Me.SetStyle(ControlStyles.UserMouse, True)
            Me.SetStyle(ControlStyles.ContainerControl, True)
            Me.SetStyle(ControlStyles.Selectable, True)
            Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer, True)
            Me.UpdateStyles()
        End Sub


#Region "Metodi, Proprieta' e Funzioni"

        <Category("Appearance"), _
        Description("Sets the Banner image for Interior Pages."), _
        DefaultValue(GetType(Image), Nothing)> _
        Public Property BannerImage() As Image
            Get
                Return Me.pbBanner.Image
            End Get
            Set(ByVal Value As Image)
                Me.pbBanner.Image = Value
                ' The banner box is shown only while it holds an image.
                Me.pbBanner.Visible = Not (Value Is Nothing)
                Me.Invalidate()
            End Set
        End Property

        <Category("Appearance"), _
        Description("Sets the Margin image for Exterior Pages."), _
        DefaultValue(GetType(Image), Nothing)> _
        Public Property MarginImage() As Image
            Get
                Return Me.pbMargin.Image
            End Get
            Set(ByVal Value As Image)
                Me.pbMargin.Image = Value
                Me.Invalidate()
            End Set
        End Property

        <Category("Pages"), _
        Description("Wizard page collection."), _
        DesignerSerializationVisibility(DesignerSerializationVisibility.Content)> _
        Public Property Pages() As WizardPageCollection
            Get
                ' With no collection stored, a new empty one is returned on each call and not
                ' kept, so anything added to it is lost and raises no handled events.
                If mColPages Is Nothing Then
                    Return New WizardPageCollection
                Else
                    Return mColPages
                End If
            End Get
            Set(ByVal Value As WizardPageCollection)
                mColPages = Value
                Me.Invalidate()
            End Set
        End Property

        <Category("Pages"), _
        Description("Returns the viewed page."), _
        DefaultValue(GetType(WizardPage), Nothing)> _
        Public ReadOnly Property CurrentPage() As WizardPage
            Get
                ' An empty collection gives Nothing; otherwise the index is trusted to be in
                ' range, which the navigation and removal code maintain.
                If GetPageCount() = 0 Then
                    Return Nothing
                Else
                    Return Pages.Item(mCurrentItem)
                End If
            End Get
        End Property

        <Category("Buttons"), _
        Description("Indica il testo utilizzato dal tasto Cancel."), _
        DefaultValue("&Cancel"), _
        Localizable(True)> _
        Public Property CancelText() As String
            Get
                Return btnCancel.Text
            End Get
            Set(ByVal Value As String)
                btnCancel.Text = Value
            End Set
        End Property

        <Category("Buttons"), _
        Description("Indica il testo utilizzato dal tasto Back."), _
        DefaultValue("< &Back"), _
        Localizable(True)> _
        Public Property PreviousText() As String
            Get
                Return btnPrevious.Text
            End Get
            Set(ByVal Value As String)
                btnPrevious.Text = Value
            End Set
        End Property

        <Category("Buttons"), _
        Description("Indica il testo utilizzato dal tasto Next."), _
        DefaultValue("&Next >"), _
        Localizable(True)> _
        Public Property NextText() As String
            Get
                Return mNextText
            End Get
            Set(ByVal Value As String)
                mNextText = Value
            End Set
        End Property


        <Category("Buttons"), _
        Description("Indica il testo utilizzato dal tasto Finish."), _
        DefaultValue("&Finish"), _
        Localizable(True)> _
        Public Property FinishText() As String
            Get
                Return mFinishText
            End Get
            Set(ByVal Value As String)
                mFinishText = Value
            End Set
        End Property

        <Category("Buttons"), _
        Description("Indica il testo utilizzato dal tasto Help."), _
        DefaultValue("?"), _
        Localizable(True)> _
        Public Property HelpText() As String
            Get
                Return btnHelp.Text
            End Get
            Set(ByVal Value As String)
                btnHelp.Text = Value
            End Set
        End Property

        <Category("Buttons"), _
        Description("Enables/Disables The Help Button"), _
        DefaultValue(True)> _
        Public Property HasHelpButton() As Boolean
            Get
                Return btnHelp.Visible
            End Get
            Set(ByVal Value As Boolean)
                btnHelp.Visible = Value
                Me.Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' Valid indexes run from 0 to Count - 1; with 3 pages, index 3 or -1 throws. Invalidate is
        ''' reached only on success, because the rethrow leaves the method.
        ''' </summary>
        Public Sub GotoPage(ByVal index As Integer)
            Try
                If index < 0 OrElse index > (Pages.Count - 1) Then
                    Throw New System.Exception("Index out of bounds")
                End If

                ' An out-of-range index throws before the current page changes, and the exception
                ' reaches the caller.
                mCurrentItem = index

                LayoutPages()

            Catch ex As Exception
                Throw
            End Try
            Me.Invalidate()
        End Sub

        ''' <summary>
        ''' If IndexOf yields a negative index for this page, the indexed overload throws.
        ''' </summary>
        Public Sub GotoPage(ByVal page As WizardPage)
            ' call the indexed Set method
            GotoPage(Pages.IndexOf(page))
        End Sub

        Public Sub GotoPage(ByVal name As String)
            ' get the index of the tab with this name
            Dim index As Integer = Pages.IndexOf(name)
            ' Unlike the page overload, an unknown name is ignored and the current page stays as
            ' it is.
            If index > -1 Then
                GotoPage(index)
            End If
        End Sub


#End Region

#Region "Metodi, Proprieta' e Funzioni Privati, Protetti ed Eventi"


        ''' -----------------------------------------------------------------------------
        ''' <summary>
        ''' Setup di controlli
        ''' </summary>
        ''' -----------------------------------------------------------------------------
        Private Sub ConfiguraPulsanti()
            ' In the designer every button shows and Next/Back stay enabled with the Next text, so
            ' a developer can click through pages consecutively; Cancel is disabled there.
            If Me.DesignMode Then
                Me.btnNext.Text = mNextText
                Me.btnNext.Visible = True
                Me.btnPrevious.Visible = True
                Me.btnCancel.Visible = True
                Me.btnNext.Enabled = True
                Me.btnPrevious.Enabled = True
                Me.btnCancel.Enabled = False
            Else
                Me.btnNext.Enabled = True
                Me.btnPrevious.Enabled = True
                Me.btnCancel.Enabled = True
                ' A default that hides Back on the first page; when a page exists it is
                ' overwritten below by that page's HasPreviousButton.
                Me.btnPrevious.Visible = mCurrentItem > 0

                If Me.Pages.Count > 0 AndAlso Not Me.CurrentPage Is Nothing Then
                    ' First set the text of the Next button
                    If Me.CurrentPage.IsFinishButton = True Then

                        Me.btnNext.Text = mFinishText
                    Else
                        Me.btnNext.Text = mNextText
                    End If
                    ' Next, set it's visible state
                    Me.btnNext.Visible = Me.CurrentPage.HasNextButton
                    ' Second, set the previous button visible state
                    Me.btnPrevious.Visible = Me.CurrentPage.HasPreviousButton
                    ' Finally, set the cancel buttons visible state
                    Me.btnCancel.Visible = Me.CurrentPage.HasCancelButton

                Else
                    ' With no page to show, the buttons are disabled but keep their current
                    ' visibility.
                    Me.btnNext.Enabled = False
                    Me.btnPrevious.Enabled = False
                    Me.btnCancel.Enabled = False
                End If
            End If
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As System.Windows.Forms.ControlEventArgs)
            MyBase.OnControlAdded(e)
            ' Runs for every child added, including the pages that the Added handler inserts, so
            ' layout follows each addition.
            Me.LayoutPages()
            Me.Invalidate()
        End Sub

        Protected Overrides Sub OnControlRemoved(ByVal e As System.Windows.Forms.ControlEventArgs)
            MyBase.OnControlRemoved(e)
            ' The check compares exact types, so only controls whose type is exactly WizardPage
            ' are handled.
            If e.Control.GetType Is GetType(WizardPage) Then
                Dim page As WizardPage = CType(e.Control, Landador.Controlli.WizardPage)
                ' The index is read before Pages.Remove, while the page is still in the
                ' collection. Example with pages A, B, C and current 2 (C): removing B gives index
                ' 1, so current becomes 1 and still points at C; removing C while it is current
                ' moves to 1, showing B.
                Dim removedIndex As Integer = Me.Pages.IndexOf(page)
                If removedIndex = mCurrentItem Then
                    mCurrentItem -= 1
                    If mCurrentItem < 0 Then
                        mCurrentItem = 0
                    End If
                    Me.LayoutPages()
                ElseIf removedIndex >= 0 AndAlso removedIndex < mCurrentItem Then
                    mCurrentItem -= 1
                    Me.LayoutPages()
                End If
                If Not Me.FindForm Is Nothing Then
                    ' The page is also taken off the parent form's Controls.
                    Me.FindForm.Controls.Remove(e.Control)
                End If
                Me.Pages.Remove(page)
                ' Clamps the index after removal; removing the only page leaves Count 0 and
                ' current Max(-1, 0) = 0.
                If mCurrentItem >= Me.Pages.Count Then
                    mCurrentItem = Math.Max(Me.Pages.Count - 1, 0)
                    Me.LayoutPages()
                End If
                If Me.DesignMode Then
                    Me.InitLayout()
                End If
                ' Pumps pending window messages so the repaint from the changes above is processed
                ' before returning.
                Application.DoEvents()
            End If
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
            MyBase.OnGotFocus(e)
            ' Focus given to the wizard is passed on to the page being shown.
            If Not Me.CurrentPage Is Nothing Then Me.CurrentPage.Focus()
        End Sub

        ''' <summary>
        ''' a is the page that changed and b its new state; only a change on the current page
        ''' touches the buttons, and other pages are picked up the next time LayoutPages runs.
        ''' </summary>
        Private Sub InterceptaButtonStateChange(ByVal a As Object, ByVal b As Boolean) Handles mColPages.CancelButtonStateChange
            If a Is Me.CurrentPage Then
                Me.btnCancel.Visible = b
            End If
            Me.Invalidate()
        End Sub

        Private Sub InterceptaButtonStateChange1(ByVal a As Object, ByVal b As Boolean) Handles mColPages.IsFinishButtonChange
            If a Is Me.CurrentPage Then
            End If
            Me.Invalidate()
        End Sub

        Private Sub InterceptaButtonStateChange2(ByVal a As Object, ByVal b As Boolean) Handles mColPages.NextButtonStateChange

            If a Is Me.CurrentPage Then
                ' ConfiguraPulsanti then reapplies visibility from the page's HasNextButton, so
                ' the page property decides the final state.
                Me.btnNext.Visible = b
                Me.ConfiguraPulsanti()
            End If
            Me.Invalidate()
        End Sub

        Private Sub InterceptaButtonStateChange3(ByVal a As Object, ByVal b As Boolean) Handles mColPages.PreviousButtonStateChange
            If a Is Me.CurrentPage Then
                Me.btnPrevious.Visible = b
                Me.ConfiguraPulsanti()
            End If
            Me.Invalidate()
        End Sub

        ''' <summary>
        ''' Runs when a page is added to the collection; it puts the page among the child controls
        ''' if it isn't one yet, which also triggers OnControlAdded and its layout.
        ''' </summary>
        Private Sub Changed(ByVal a As Object) Handles mColPages.Added
            Try
                If Not (a Is Nothing) Then
                    Dim c As Control
                    c = CType(a, Control)

                    ' Add page if not already added.
                    If Not (Me.Controls.Contains(c)) Then
                        Me.Controls.Add(c)
                    End If

                    If Me.DesignMode Then
                        ' By default, set the CurrentPageIndex
                        ' to the newly added page.
                        Me.mCurrentItem = Me.Pages.IndexOf(CType(c, WizardPage))
                    End If

                    ' Update to be laid out for the collection change.
                    LayoutPages()
                End If

            Catch ex As Exception
                ' Any failure is rethrown as a new exception carrying the same message, with the
                ' original as inner exception.
                Throw New System.Exception(ex.Message, ex)
            End Try
            Me.Invalidate()
        End Sub

        ''' <summary>
        ''' General collection change: relayout, then in design mode tell the designer and reselect
        ''' the current page.
        ''' </summary>
        Private Sub Changed_1(ByVal a As Object, ByVal b As EventArgs) Handles mColPages.Changed
            LayoutPages()
            NotifyDesignerSelection()
            Me.Invalidate()
        End Sub

        Friend Sub NotifyDesignerSelection()
            If Me.DesignMode Then
                ' Notify the designer of a property change.
                Dim c As System.ComponentModel.Design.IComponentChangeService = CType(Me.GetService(GetType(System.ComponentModel.Design.IComponentChangeService)), System.ComponentModel.Design.IComponentChangeService)
                ' Passing Nothing for member and values reports a change to the whole component,
                ' so the designer treats the wizard as modified.
                c.OnComponentChanged(Me, Nothing, Nothing, Nothing)
                c = Nothing

                If Not (Me.CurrentPage Is Nothing) Then
                    ' Set the selection.
                    Dim sel As System.ComponentModel.Design.ISelectionService = CType(Me.GetService(GetType(System.ComponentModel.Design.ISelectionService)), System.ComponentModel.Design.ISelectionService)
                    ' The selection service takes a collection, so the current page is wrapped in
                    ' a one-item list.
                    Dim selComponentState As New ArrayList
                    selComponentState.Add(Me.CurrentPage)
                    sel.SetSelectedComponents(selComponentState)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Runs when the collection drops a page; hiding it and removing it from Controls takes it
        ''' off screen, and the Controls removal runs OnControlRemoved as well. Errors here are
        ''' swallowed.
        ''' </summary>
        Private Sub Removed(ByVal a As Object, ByVal b As EventArgs) Handles mColPages.ItemRemoved
            Dim p As WizardPage = CType(a, WizardPage)
            Try
                ' Make sure the page is not Visible.
                If p.Visible Then p.Visible = False

                If Not (p Is Nothing) Then Me.Controls.Remove(p)

                Me.Refresh()

            Catch ex As Exception
            End Try
        End Sub

#End Region

        Private Sub wizard_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
            Me.Invalidate()
        End Sub

        Private Sub Wizard_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
            LayoutPages()
            Me.Invalidate()
        End Sub

        ''' <summary>
        ''' Three cases: at run time a Finish page raises ClickFinish without moving; a page with
        ''' NextPage jumps there via GotoPage; otherwise the wizard steps to the next index. In the
        ''' designer only the last case runs. Example: 3 pages, current 2, no NextPage, not Finish:
        ''' nothing happens.
        ''' </summary>
        Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
            If Not CurrentPage Is Nothing Then
                If CurrentPage.IsFinishButton AndAlso Me.DesignMode = False Then
                    ' For the Finish button
                    Me.OnClickFinish()
                    Me.Invalidate()
                ElseIf Not CurrentPage.NextPage Is Nothing AndAlso Me.DesignMode = False Then
                    ' For defined Continue navigation
                    Dim e1 As New System.ComponentModel.CancelEventArgs
                    ' Handlers can set Cancel to keep the wizard on the current page.
                    Me.OnBeforeMoveNext(e1)
                    If Not e1.Cancel Then
                        Me.GotoPage(Me.CurrentPage.NextPage)
                        ' After GotoPage, CurrentPage is the destination, so ClickNext reports the
                        ' page just moved to.
                        Me.OnClickNext(Me.CurrentPage)
                    End If
                Else
                    ' For consecutive page to page navigation.
                    If mCurrentItem < (Pages.Count - 1) Then
                        Dim e1 As New System.ComponentModel.CancelEventArgs
                        Me.OnBeforeMoveNext(e1)
                        If Not e1.Cancel Then
                            mCurrentItem += 1
                            Me.LayoutPages()
                            Me.OnClickNext(Me.CurrentPage)
                            Me.Invalidate()
                        End If
                    End If
                End If

            End If
        End Sub

        ''' <summary>
        ''' Mirrors Next: an explicit PreviousPage jump at run time, otherwise one index back, with
        ''' nothing done on the first page.
        ''' </summary>
        Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
            If Not CurrentPage Is Nothing Then
                If Not CurrentPage.PreviousPage Is Nothing AndAlso Me.DesignMode = False Then
                    Dim e1 As New System.ComponentModel.CancelEventArgs
                    Me.OnBeforeMoveBack(e1)
                    If Not e1.Cancel Then
                        Me.GotoPage(Me.CurrentPage.PreviousPage)
                        Me.OnClickBack(Me.CurrentPage)
                    End If
                Else
                    If mCurrentItem > 0 Then
                        Dim e1 As New System.ComponentModel.CancelEventArgs
                        Me.OnBeforeMoveBack(e1)
                        If Not e1.Cancel Then
                            mCurrentItem -= 1
                            Me.LayoutPages()
                            Me.OnClickBack(Me.CurrentPage)
                            Me.Invalidate()
                        End If
                    End If
                End If
            End If
        End Sub

        Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
            Me.OnClickCancel()
            Me.Invalidate()
        End Sub

        Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
            Me.OnClickHelp()
        End Sub

        Private Sub btnNext_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnNext.MouseDown
            If Me.DesignMode Then
                btnNext.Select()
            End If
            ' After selecting the button in the designer, Next also raises the wizard's own
            ' MouseDown with the same arguments; Back and Help do not.
            MyBase.OnMouseDown(e)
        End Sub

        Private Sub btnPrevious_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnPrevious.MouseDown
            If Me.DesignMode Then
                btnPrevious.Select()
            End If
        End Sub

        Private Sub btnHelp_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnHelp.MouseDown
            If Me.DesignMode Then
                btnHelp.Select()
            End If
        End Sub

        ''' <summary>
        ''' Exterior pages sit right of the margin picture and fill the height above the button
        ''' panel; Interior pages sit below the header. Example: wizard 500x400, margin width 160,
        ''' button panel 50, header 60: Exterior at (160, 0) size 340x350; Interior at (0, 60) size
        ''' 500x290.
        ''' </summary>
        Friend Sub LayoutPages()
            Try
                ' Buttons are set first so btnNext.Visible is current when Back is positioned at
                ' the end.
                Me.ConfiguraPulsanti()

                If Pages.Count > 0 Then

                    Dim curPage As WizardPage

                    'Set the size and position of each page in the collection.
                    For Each curPage In Pages
                        If curPage.PageStyle = WizardPageStyle.Exterior Then
                            curPage.Location = New System.Drawing.Point(Me.pbMargin.Width, 0)
                            curPage.Size = New System.Drawing.Size(Me.Width - pbMargin.Width, Me.Height - pnlButton.Height)
                        Else
                            curPage.Location = New System.Drawing.Point(0, Me.pnlHeader.Height)
                            curPage.Size = New System.Drawing.Size(Me.Width, Me.Height - (pnlHeader.Height + pnlButton.Height))
                        End If
                        ' Only the page at mCurrentItem is left visible.
                        curPage.Visible = mCurrentItem = Pages.IndexOf(curPage)
                    Next

                    If Not CurrentPage Is Nothing Then
                        'Setup layout for Current Page.
                        curPage = CurrentPage
                        If curPage.PageStyle = WizardPageStyle.Interior Then

                            Me.pbMargin.Visible = False
                            Me.pnlHeader.Visible = True

                            Me.pnlHeader.BringToFront()
                            Me.lblHeaderCaption.Text = curPage.HeaderCaption
                            Me.lblSubHeaderCaption.Text = curPage.SubHeaderCaption

                        Else
                            Me.pbMargin.Visible = True

                            Me.pnlHeader.Visible = False
                        End If

                        ' Brought to front so the current page draws above the header panel or
                        ' margin picture.
                        curPage.BringToFront()

                        Me.SetStartupPage()

                        ' Back sits just left of Next, or takes Next's place when Next is hidden.
                        ' Example: Next.Left 400 and Back width 75 put Back at 325.
                        If Me.btnNext.Visible Then
                            Me.btnPrevious.Left = Me.btnNext.Left - Me.btnPrevious.Width
                        Else
                            Me.btnPrevious.Left = Me.btnNext.Left
                        End If
                    End If
                Else
                    Me.pnlHeader.Visible = False
                    Me.pbMargin.Visible = False
                    Me.lblHeaderCaption.Text = Nothing
                    Me.lblSubHeaderCaption.Text = Nothing
                End If
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Number of pages, or 0 when Pages yields Nothing.
        ''' </summary>
        Friend Function GetPageCount() As Integer
            If Not (Pages Is Nothing) Then
                Return Pages.Count
            Else
                Return 0
            End If
        End Function

        Protected Sub OnClickNext(ByVal wp As WizardPage)
            Dim e As New WizardPageEventArgs(wp)
            RaiseEvent ClickNext(Me, e)
        End Sub

        Protected Sub OnBeforeMoveNext(ByVal e As System.ComponentModel.CancelEventArgs)
            ' A Nothing argument raises no event, so the move then goes ahead.
            If e Is Nothing Then Return
            RaiseEvent BeforeMoveNext(Me, e)
        End Sub

        Protected Sub OnClickBack(ByVal wp As WizardPage)
            Dim e As New WizardPageEventArgs(wp)
            RaiseEvent ClickBack(Me, e)
        End Sub

        Protected Sub OnBeforeMoveBack(ByVal e As System.ComponentModel.CancelEventArgs)
            If e Is Nothing Then Return
            RaiseEvent BeforeMoveBack(Me, e)
        End Sub


        Protected Sub OnClickCancel()
            Dim e As New System.EventArgs
            RaiseEvent ClickCancel(Me, e)
        End Sub

        Protected Sub OnClickFinish()
            Dim e As New System.EventArgs
            RaiseEvent ClickFinish(Me, e)
        End Sub


        Protected Sub OnClickHelp()
            Dim e As New System.EventArgs
            RaiseEvent ClickHelp(Me, e)
        End Sub


        ''' <summary>
        ''' In the designer the current page becomes the selected component, so its properties show
        ''' in the property grid.
        ''' </summary>
        Private Sub SetStartupPage()

            If (Me.DesignMode = True) AndAlso Not (Me.CurrentPage Is Nothing) Then
                ' The selection service is read through Site, which the designer provides while
                ' DesignMode is True.
                Dim s As System.ComponentModel.Design.ISelectionService = CType(Me.Site.GetService(GetType(System.ComponentModel.Design.ISelectionService)), System.ComponentModel.Design.ISelectionService)
                s.SetSelectedComponents(New Object() {Me.CurrentPage})
            End If

        End Sub

    End Class

End Namespace

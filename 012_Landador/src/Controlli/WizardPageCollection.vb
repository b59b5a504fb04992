' Keeps the ordered list of wizard pages and turns changes to the list and to its pages into
' collection-level events. Pages added through Add or the index setter get their five page events
' wired to handlers that re-raise them from the collection, and Remove unwires them. Insert adds a
' page without wiring it. Added comes from the CollectionBase insert hook, so it fires for both
' Add and Insert before Changed. The sender of Changed is the collection for structural changes
' and the page for forwarded edits and removals.
Option Explicit On
Option Strict On

Namespace Controlli
      
      <Serializable(), System.ComponentModel.Designer("System.Windows.Forms.Design.ControlDesigner, System.Design", GetType(System.ComponentModel.Design.IDesigner))> _
      Public Class WizardPageCollection
            Inherits System.Collections.CollectionBase
            
            ' events that occur when the collection or a page changes
            Public Event Added(ByVal sender As Object)
            ''' <summary>
            ''' Changed is the catch-all event: it is raised for adds, inserts, replacements,
            ''' removals and any page's ItemChanged.
            ''' </summary>
            Public Event Changed(ByVal sender As Object, ByVal e As EventArgs)
            Public Event ItemRemoved(ByVal sender As Object, ByVal e As EventArgs)
            Public Event CancelButtonStateChange(ByVal sender As Object, ByVal bEnabled As Boolean)
            Public Event NextButtonStateChange(ByVal sender As Object, ByVal bEnabled As Boolean)
            Public Event PreviousButtonStateChange(ByVal sender As Object, ByVal bEnabled As Boolean)
            Public Event IsFinishButtonChange(ByVal sender As Object, ByVal bEnabled As Boolean)
            
            ' properties I implemented for convenience
            Default Public Property Item(ByVal index As Integer) As WizardPage
                  Get
                        Return CType(List(index), WizardPage)
                  End Get
                  Set(ByVal Value As WizardPage)
                        ' Replacing a page by index moves the page event wiring from the old page
                        ' to the new one and raises Changed.
                        Dim oldPage As WizardPage = CType(List(index), WizardPage)
                        ' Assigning through List does not pass through OnInsertComplete, so a
                        ' replacement raises Changed but not Added. An index outside the list
                        ' throws before any handler is touched.
                        List(index) = Value
                        RemoveHandler oldPage.ItemChanged, AddressOf OnChanged
                        RemoveHandler oldPage.IsFinishButtonChange, AddressOf OnIsFinishButtonChange
                        RemoveHandler oldPage.NextButtonStateChange, AddressOf OnNextButtonStateChange
                        RemoveHandler oldPage.CancelButtonStateChange, AddressOf OnCancelButtonStateChange
                        RemoveHandler oldPage.PreviousButtonStateChange, AddressOf OnPreviousButtonStateChange
                        AddHandler Value.ItemChanged, AddressOf OnChanged
                        AddHandler Value.IsFinishButtonChange, AddressOf OnIsFinishButtonChange
                        AddHandler Value.NextButtonStateChange, AddressOf OnNextButtonStateChange
                        AddHandler Value.CancelButtonStateChange, AddressOf OnCancelButtonStateChange
                        AddHandler Value.PreviousButtonStateChange, AddressOf OnPreviousButtonStateChange
                        OnChanged(Me, New EventArgs)
                  End Set
            End Property
            
            ''' <summary>
            ''' Scans linearly for the first page whose Name matches. A later page with the same
            ''' name cannot be reached this way, and a missing name returns Nothing instead of
            ''' throwing.
            ''' </summary>
            Default Public ReadOnly Property Item(ByVal name As String) As WizardPage
                  Get
                        Dim i As Integer
                        For i = 0 To List.Count - 1
                              If CType(List(i), WizardPage).Name = name Then
                                    Return CType(List(i), WizardPage)
                              End If
                        Next
                        Return Nothing
                  End Get
            End Property
            
            Public Function Add(ByVal value As WizardPage) As Integer
                  ' Any exception, such as the ArgumentNullException that CollectionBase raises
                  ' for Nothing, is caught, and the function then returns 0.
                  Try
                        ' The result is the new index, for example 3 when three pages were already
                        ' present. List.Add runs OnInsertComplete, so Added fires before the
                        ' handlers are attached and before Changed.
                        Add = List.Add(value)
                        ' Adding the same page twice stores it twice and attaches each handler
                        ' twice, so each of its events is then forwarded twice.
                        AddHandler value.ItemChanged, AddressOf OnChanged
                        AddHandler value.IsFinishButtonChange, AddressOf OnIsFinishButtonChange
                        AddHandler value.NextButtonStateChange, AddressOf OnNextButtonStateChange
                        AddHandler value.CancelButtonStateChange, AddressOf OnCancelButtonStateChange
                        AddHandler value.PreviousButtonStateChange, AddressOf OnPreviousButtonStateChange
                        OnChanged(Me, New EventArgs)
                  Catch ex As Exception
                  End Try
            End Function

            Public Function IndexOf(ByVal value As WizardPage) As Integer
                  Return List.IndexOf(value)
            End Function
            
            ''' <summary>
            ''' Returns the first matching index, or -1 when no page has that name, in line with
            ''' IndexOf for a page.
            ''' </summary>
            Public Function IndexOf(ByVal name As String) As Integer
                  Dim i As Integer
                  For i = 0 To List.Count - 1
                        If CType(List(i), WizardPage).Name = name Then
                              Return i
                        End If
                  Next
                  Return -1
            End Function

            Public Function Contains(ByVal value As WizardPage) As Boolean
                  Return List.Contains(value)
            End Function
            
            ' events that get raised when properties change
            Protected Friend Sub OnAdded(ByVal sender As Object)
                  RaiseEvent Added(sender)
            End Sub
            
            ''' <summary>
            ''' Serves both as the collection's own notification and as the handler for every wired
            ''' page's ItemChanged. In the second case the sender is the page.
            ''' </summary>
            Protected Friend Sub OnChanged(ByVal sender As Object, ByVal e As EventArgs)
                  RaiseEvent Changed(sender, e)
            End Sub
            
            ''' <summary>
            ''' Both events go out in this order with the same sender and arguments.
            ''' </summary>
            Protected Friend Sub OnItemRemoved(ByVal sender As Object, ByVal e As EventArgs)
                  RaiseEvent ItemRemoved(sender, e)
                  RaiseEvent Changed(sender, e)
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
            
            Public Sub Insert(ByVal index As Integer, ByVal value As WizardPage)
                  ' Later pages shift up by one; inserting X at 1 in [A,B,C] gives [A,X,B,C].
                  ' Added and Changed fire, but the page's own events are not forwarded because no
                  ' handlers are attached here.
                  List.Insert(index, value)
                  OnChanged(Me, New EventArgs)
            End Sub
            
            Public Sub Remove(ByVal value As WizardPage)
                  Try
                        ' Detaching runs before the membership check, so it happens for any page
                        ' passed in. Detaching a handler that was never attached has no effect.
                        RemoveHandler value.ItemChanged, AddressOf OnChanged
                        RemoveHandler value.IsFinishButtonChange, AddressOf OnIsFinishButtonChange
                        RemoveHandler value.NextButtonStateChange, AddressOf OnNextButtonStateChange
                        RemoveHandler value.CancelButtonStateChange, AddressOf OnCancelButtonStateChange
                        RemoveHandler value.PreviousButtonStateChange, AddressOf OnPreviousButtonStateChange
                        If Not List.Contains(value) Then Exit Sub
                        ' The events fire while the page is still in the list, so handlers can
                        ' still find its index.
                        OnItemRemoved(value, New EventArgs)
                        ' Pages not in the list have already returned above, so no events fire
                        ' for them.
                        List.Remove(value)
                        ' Only the local parameter is cleared; the caller's reference to the page
                        ' is unaffected.
                        value = Nothing
                  Catch ex As Exception
                  End Try
            End Sub

            ''' <summary>
            ''' CollectionBase calls this after each successful Add or Insert through List, with the
            ''' inserted page as value.
            ''' </summary>
            Protected Overrides Sub OnInsertComplete(ByVal index As Integer, ByVal value As Object)
                  RaiseEvent Added(value)
            End Sub
            
      End Class
      
End Namespace

' Extender provider that gives every MenuItem a StatusMessage property and writes that text into a
' chosen status bar panel when the item is selected. SetStatusMessage stores the text per
' component in a hashtable and, the first time a component is registered, subscribes to its Select
' event. MenuItem_Select then looks the sender up in the same table and copies its text into
' StatusBar.
Imports System.ComponentModel

Namespace Controlli

    ''' <summary>
    ''' Mostra nella barra di stato il messaggio associato alla voce di menu selezionata.
    ''' </summary>
    <ProvideProperty("StatusMessage", GetType(Component))> _
    Public Class StatusMessage
        Inherits Component
        Implements IExtenderProvider

        ''' <summary>
        ''' Keyed by the menu item component itself; the value is the message text shown for it.
        ''' </summary>
        Private mMessages As New Hashtable()
        Private mStatusBar As StatusBarPanel

        Public Sub New()
        End Sub

        Public Sub SetStatusMessage(ByVal pComponent As Component, ByVal strMessage As String)
            ' Only the first registration adds the Select handler, so setting the message again
            ' just replaces the text and never subscribes the same item twice.
            If Not mMessages.Contains(pComponent) Then
                mMessages.Add(pComponent, strMessage)
                Dim item As MenuItem = DirectCast(pComponent, MenuItem)
                If item IsNot Nothing Then
                    AddHandler item.Select, AddressOf MenuItem_Select
                End If
            Else
                mMessages(pComponent) = strMessage
            End If
        End Sub

        Public Function GetStatusMessage(ByVal pComponent As Component) As String
            If mMessages.Contains(pComponent) Then
                Return CStr(mMessages(pComponent))
            End If
            ' Components with no registered message report Nothing.
            Return Nothing
        End Function

        Public Function CanExtend(ByVal pComponent As Object) As Boolean Implements IExtenderProvider.CanExtend
            ' Restricts the extended property to menu items, the only kind of component whose
            ' Select event is hooked.
            Return TypeOf pComponent Is MenuItem
        End Function

        Public Property StatusBar() As StatusBarPanel
            Get
                Return mStatusBar
            End Get
            Set(ByVal value As StatusBarPanel)
                mStatusBar = value
            End Set
        End Property

        Private Sub MenuItem_Select(ByVal sender As Object, ByVal e As EventArgs)
            ' With no panel assigned, selecting an item shows nothing, but the messages stay
            ' stored.
            If StatusBar Is Nothing Then
                Return
            End If
            If mMessages.Contains(sender) Then
                StatusBar.Text = CStr(mMessages(sender))
            End If
        End Sub

    End Class

End Namespace

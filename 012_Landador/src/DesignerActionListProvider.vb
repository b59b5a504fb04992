Imports System.ComponentModel.Design
Imports System.ComponentModel

''' <summary>
''' Holds one DesignerActionList of type T per provider; T needs a public constructor taking the
''' component.
''' </summary>
Friend NotInheritable Class DesignerActionListProvider(Of T As DesignerActionList)

    ' Variable to persist the designer action list collection.
    Private _actionLists As DesignerActionListCollection

    Public Sub New()

    End Sub

    ' This method is used to get the design-time action list object
    ' and add it to the collection of design-time action lists.
    Public Function GetActionLists(ByVal component As IComponent) As DesignerActionListCollection

        ' Only create one DesignerActionListCollection.
        If (_actionLists Is Nothing) Then
            ' If creating T throws, the empty collection is still kept and returned, so later
            ' calls never try again.
            Try
                _actionLists = New DesignerActionListCollection
                ' Add a DesignerActionList that is tied to the control.
                Dim al0 As T = Activator.CreateInstance(GetType(T), New Object() {component})
                _actionLists.Add(al0)
            Catch

            End Try
        End If

        Return _actionLists
    End Function

End Class

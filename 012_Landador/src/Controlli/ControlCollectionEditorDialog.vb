' Lets the user choose which controls from the ControlArray's container belong to its ControlList,
' using an available list box and a selected list box. On Load, each Control component of the
' container is copied into FCC, the type filter combo is built, and the available list is filled.
' Each button handler then edits ControlList, rebuilds both list boxes through Sort, and refreshes
' the buttons with UpdateButtons. ControlList must be assigned before Load, because filling the
' available list checks whether each control is already in it.
Imports System.ComponentModel
Imports Landador.Controlli

Namespace Controlli

Partial Public Class ControlCollectionEditorDialog

    ''' <summary>
    ''' Holds the Control components found in the owner's container and is never shrunk; the
    ''' available list is this set minus whatever ControlList holds.
    ''' </summary>
    Private FCC As New Landador.Controlli.ControlCollection
    Private FControlList As Landador.Controlli.ControlCollection
    ''' <summary>
    ''' Its Site supplies the caption suffix and its Container supplies the candidate components.
    ''' </summary>
    Private Owner As ControlArray

    Public Sub New(ByVal ControlArray As ControlArray)
        MyBase.New()

        InitializeComponent()

        Owner = ControlArray
        ' The ControlArray must be sited, because its site name is appended to the existing
        ' caption.
        Text &= ControlArray.Site.Name
    End Sub

    Public Property ControlList() As Landador.Controlli.ControlCollection
        Get
            Return FControlList
        End Get
        Set(ByVal Value As Landador.Controlli.ControlCollection)
            FControlList = Value

            ' Sorting here also fills lbSelected, so the selected list shows the assigned
            ' collection in name order as soon as it is set.
            Sort(FControlList, lbSelected)
        End Set
    End Property

    Private Sub MultiComponentEditorDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadControls()
        LoadFilterComboBox()
        ' Runs after LoadFilterComboBox so that, with filtering on, cmbFilters already has a type
        ' selected to compare against.
        Sort(FCC, lbAvailable)
        UpdateButtons()
    End Sub

    Private Sub lbAvailable_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbAvailable.SelectedIndexChanged
        UpdateButtons()
    End Sub

    Private Sub lbAvailable_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbAvailable.DoubleClick
        Me.btnSelect.PerformClick()
    End Sub

    Private Sub lbSelected_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbSelected.SelectedIndexChanged
        UpdateButtons()
    End Sub

    Private Sub lbSelected_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbSelected.DoubleClick
        Me.btnDeSelect.PerformClick()
    End Sub

    Private Sub btnDeSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeSelectAll.Click
        Dim i As Integer
        ' Always removes index 0 because the list shrinks on each pass; the upper bound is read
        ' once, so the loop runs exactly the original number of times.
        For i = 0 To ControlList.Count - 1
            ControlList.RemoveAt(0)
        Next

        Sort(ControlList, lbSelected)
        ' lbAvailable is rebuilt as well, because Sort hides any control that ControlList
        ' contains, so the freed controls reappear there.
        Sort(FCC, lbAvailable)
        UpdateButtons()
    End Sub

    Private Sub btnDeSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeSelect.Click
        ' The list box index maps straight into ControlList because Sort lists every ControlList
        ' item in the collection's own order.
        ControlList.RemoveAt(lbSelected.SelectedIndex)

        Sort(ControlList, lbSelected)
        Sort(FCC, lbAvailable)
        UpdateButtons()
    End Sub

    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' The list box holds only names, so the control is fetched back from FCC by its displayed
        ' name.
        ControlList.Add(FCC.Item(DirectCast(lbAvailable.SelectedItem, String)))

        Sort(ControlList, lbSelected)
        Sort(FCC, lbAvailable)
        UpdateButtons()
    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Dim i As Integer
        ' Only the names currently shown are added, so with a filter on, only controls of the
        ' chosen type move across.
        For i = 0 To lbAvailable.Items.Count - 1
            ControlList.Add(FCC.Item(lbAvailable.Items.Item(i).ToString))
        Next

        Sort(ControlList, lbSelected)
        Sort(FCC, lbAvailable)
        UpdateButtons()
    End Sub

    Private Sub chkFilter_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFilter.CheckedChanged
        LoadFilterComboBox()
        ' Rebuilt after the combo so that the list matches the new filter state.
        Sort(FCC, lbAvailable)
    End Sub

    Private Sub cmbFilters_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFilters.SelectionChangeCommitted
        Sort(FCC, lbAvailable)
    End Sub

    Private Function CCDiffTypes() As Boolean
        Dim flag As Boolean
        Dim FCC As Landador.Controlli.ControlCollection = ControlList.Clone
        Dim Type As String
        Dim I As Integer

        FCC.Sort(Landador.Controlli.ControlCollection.SortTypes.ByType)

        Type = FCC.Item(0).[GetType].FullName

        For I = 1 To FCC.Count - 1
            If Not (Type = FCC.Item(I).[GetType].FullName) Then
                flag = True
                Exit For
            Else
                Type = FCC.Item(I).[GetType].FullName
            End If
        Next I

        Return flag
    End Function

    ''' <summary>
    ''' Sorts the given collection by name, then clears and refills lb with names, choosing the rule
    ''' by the list box's Name. For lbAvailable a control is shown only if ControlList lacks it and,
    ''' when filtering is on, its short type name equals the combo text; lbSelected shows every
    ''' item.
    ''' </summary>
    Private Sub Sort(ByVal FCC As Landador.Controlli.ControlCollection, ByRef lb As ListBox)
        Dim Owner As String = lb.Name
        lb.Items.Clear()
        FCC.Sort(Landador.Controlli.ControlCollection.SortTypes.ByName)

        For Count As Integer = 0 To FCC.Count - 1
            Select Case Owner
                Case "lbAvailable"
                    If ControlList.IndexOf(FCC.Item(Count)) = -1 Then
                        If chkFilter.Checked Then
                            If FCC.Item(Count).[GetType].Name = DirectCast(cmbFilters.SelectedItem, String) Then lb.Items.Add(FCC.Item(Count).Name)
                        Else
                            lb.Items.Add(FCC.Item(Count).Name)
                        End If
                    End If
                Case "lbSelected"
                    lb.Items.Add(FCC.Item(Count).Name)

            End Select
        Next
    End Sub

    Private Sub UpdateButtons()
        btnDeSelectAll.Enabled = (lbSelected.Items.Count > 0)
        btnDeSelect.Enabled = (lbSelected.SelectedItems.Count > 0)
        btnSelect.Enabled = (lbAvailable.SelectedItems.Count > 0)
        btnSelectAll.Enabled = (lbAvailable.Items.Count > 0)
        ' Clearing the check raises CheckedChanged, which resets the combo and relists lbAvailable
        ' unfiltered, so an empty filtered view falls back to the full list.
        If lbAvailable.Items.Count = 0 AndAlso chkFilter.Checked Then chkFilter.Checked = False
        ' While the filter is on, the checkbox stays enabled so the user can switch it off.
        If Not chkFilter.Checked Then chkFilter.Enabled = (lbAvailable.Items.Count > 0)
    End Sub

    Private Sub LoadControls()
        Dim x As Integer
        Dim Controls As ComponentModel.ComponentCollection

        ' Candidates come from the same container that holds the ControlArray; components that are
        ' not Controls are ignored.
        Controls = Owner.Container.Components

        For x = 1 To Controls.Count - 1
            If TypeOf Controls.Item(x) Is Control Then
                FCC.Add(CType(Controls.Item(x), Control))
            End If
        Next
        Controls = Nothing
    End Sub

    Private Sub LoadFilterComboBox()
        ' Works on a copy so that sorting by type does not reorder the FCC field.
        Dim FCC As Landador.Controlli.ControlCollection = Me.FCC.Clone
        Dim Type As String

        Type = ""
        FCC.Sort(Landador.Controlli.ControlCollection.SortTypes.ByType)

        Me.cmbFilters.Items.Clear()
        If chkFilter.Checked Then
            For x As Integer = 0 To FCC.Count - 1
                If Me.ControlList.IndexOf(FCC.Item(x)) = -1 Then
                    ' The type sort groups equal type names, so comparing with the previous name
                    ' is enough to skip duplicates: types Button, Button, Label give the entries
                    ' Button and Label.
                    If Not (Type = FCC.Item(x).[GetType].Name) Then cmbFilters.Items.Add(FCC.Item(x).[GetType].Name)
                    Type = FCC.Item(x).[GetType].Name
                End If
            Next
            ' A placeholder keeps the combo from being empty and is disabled so it cannot be
            ' chosen.
            If cmbFilters.Items.Count = 0 Then
                cmbFilters.Items.Add("No Controls to Select")
                cmbFilters.SelectedIndex = 0
                cmbFilters.Enabled = False
            Else
                cmbFilters.Enabled = True
                ' Ensures a type is selected, since Sort compares each control against
                ' SelectedItem.
                If cmbFilters.SelectedIndex = -1 Then cmbFilters.SelectedIndex = 0
            End If
        Else
            cmbFilters.Items.Insert(0, "Filtering Disabled")
            cmbFilters.SelectedIndex = 0
            cmbFilters.Enabled = False
        End If
    End Sub
End Class

End Namespace

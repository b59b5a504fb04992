' A user control that shows a log variable group as a fixed list of twenty rows, and lets the user
' edit or clear each row. Init must run before Load, because the Load handler builds the list from
' the group. Double-clicking a row opens the edit dialog on that row's variable. The context menu
' blanks a row after the user confirms. A flag shared by the refill routine and the ItemCheck
' handler keeps the check boxes read-only, except while the list is being rebuilt.
Imports System.Windows.Forms
Imports ZNET.TestiNs.TestiLoc

Public Class ctlGruppoVarLog

    Private mVarLogGroup As VarLogGroup
    Private mEnableCheck As Boolean

    Public Sub New()

        ' This Call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub Init(ByVal vlg As VarLogGroup)
        mVarLogGroup = vlg
    End Sub
    Private Sub aggiornaLV()
        Dim li As ListViewItem
        Dim vl As VarLog
        Dim i As Integer

        If Me.DesignMode Then Exit Sub
        ' Setting Checked on new items raises ItemCheck, so the flag lets those values through
        ' until it is cleared after the loop.
        mEnableCheck = True
        With lv.Items
            .Clear()
            ' The group's variables fill the first rows; the rest of the twenty rows are free slots, which
            ' join the group when edited.
            For i = 0 To 19
                vl = If(i < mVarLogGroup.Variabili.Count, mVarLogGroup.Variabili(i), New VarLog With {.Enabled = False})
                li = New ListViewItem(vl.Nome)
                li.Checked = vl.Enabled
                li.SubItems.Add(vl.Descrizione)
                li.SubItems.Add(vl.UdM)
                li.SubItems.Add(vl.NomeVar)
                li.Tag = vl
                .Add(li)
            Next

        End With
        mEnableCheck = False
    End Sub

    Private Sub lv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.DoubleClick
        If lv.SelectedItems.Count <= 0 Then Exit Sub
        Dim li As ListViewItem = lv.SelectedItems(0)
        Dim f As New frmEditVarLog(CType(li.Tag, VarLog))
        ' The index is saved because aggiornaLV clears and recreates every item, so li is no
        ' longer in the list. The row is reselected by its position, whether or not the dialog was
        ' cancelled.
        Dim ind As Integer = li.Index
        If f.ShowDialog() = DialogResult.OK Then
            ' A free-slot variable joins the group only when the dialog returns OK.
            If Not mVarLogGroup.Variabili.Contains(CType(li.Tag, VarLog)) Then mVarLogGroup.Variabili.Add(CType(li.Tag, VarLog))
            aggiornaLV()
        End If
        lv.Items(ind).Selected = True
    End Sub

    Private Sub lv_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lv.ItemCheck
        If Not mEnableCheck Then
            ' Putting back CurrentValue cancels a user's click, so each box shows only the
            ' variable's Enabled value.
            e.NewValue = e.CurrentValue
        End If
    End Sub

    Private Sub mnuCancella_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCancella.Click
        If lv.SelectedItems.Count <= 0 Then Exit Sub
        If MessageBox.Show(Common.ctlGruppoVarLogCancellareVariabile, Res.CommonRes.ZNET_Name, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.OK Then
            Dim vl As VarLog = CType(lv.SelectedItems(0).Tag, VarLog)
            With vl
                .Nome = String.Empty
                .NomeVar = String.Empty
                .Descrizione = String.Empty
                .Enabled = False
                .UdM = String.Empty
            End With
            ' A variable without a name leaves the group, as the group drops it when read back.
            mVarLogGroup.Variabili.Remove(vl)
            aggiornaLV()
        End If
    End Sub

    Private Sub ctlGruppoVarLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        aggiornaLV()
    End Sub
End Class

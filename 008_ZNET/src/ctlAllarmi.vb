''' <summary>
''' A user control that shows one group of sixteen digital alarms and sixteen analog alarms from a
''' TWS object in two list views. It also lets the user edit an alarm in a dialog by double-clicking
''' it, or reset an alarm from a menu, and it stores tab and column widths in an INI file. LoadData
''' must be called first: it keeps the TWS and its two alarm arrays, and aggiornaLV then fills both
''' lists from them for the group in Gruppo. Each edit or reset works on the object kept in the
''' row's Tag and then rebuilds both lists. Check boxes mirror EnabledValue, and clicks on them are
''' undone.
''' </summary>
Public Class ctlAllarmi
    Inherits System.Windows.Forms.UserControl

#Region "Properties"
    ''' <summary>
    ''' True only while aggiornaLV fills the lists; the ItemCheck handlers undo any check change
    ''' while it is False.
    ''' </summary>
    Dim mEnableCheck As Boolean
    ''' <summary>
    ''' Indexed as (group minus 1, row), and each list reads rows 0 to 15 of the current group.
    ''' </summary>
    Dim mAllarmi(,) As Allarme
    Dim mAllarmiAna(,) As AllarmeAna
    Dim mTWS As TWS
    Dim mGruppo As Integer = 1
#End Region

#Region " Loading properties "
    Public Sub LoadData(ByVal plc As TWS)
        mTWS = plc
        mAllarmi = mTWS.Allarmi
        mAllarmiAna = mTWS.AllarmiAna
        aggiornaLV()
    End Sub

#End Region

#Region "Properties"
    <System.ComponentModel.Category("Appearance")> _
    <System.ComponentModel.Description("Indica il gruppo di allarmi visualizzato.")> _
    Public Property Gruppo() As Integer
        Get
            Return mGruppo
        End Get
        Set(ByVal Value As Integer)
            ' Out-of-range values are clamped, so 0 becomes 1 and 12 becomes 8; the lists are not
            ' refreshed here, and a new group shows only after the next aggiornaLV call.
            If Value < 1 Then Value = 1
            If Value > 8 Then Value = 8
            mGruppo = Value
        End Set
    End Property
#End Region

#Region "ToString/FromString"
    Public Sub CaricaStatoCtl(ByVal fileINI As Landador.Configurazione.INI)
        ' Keys join the parent's name, the control's name and, for columns, the column index, so
        ' copies on differently named parents keep separate settings; a missing key reads as 0,
        ' the first tab.
        tc.SelectedIndex = fileINI.LeggiChiave(Me.Parent.Name & tc.Name, 0)
        Dim i As Integer
        For i = 0 To lv.Columns.Count - 1
            Dim W As Integer = fileINI.LeggiChiave(Me.Parent.Name & lv.Name & i, 0)
            ' A stored width of 0 or less, as for a missing key, keeps the designer width.
            If W > 0 Then lv.Columns(i).Width = W
        Next
        For i = 0 To lvAna.Columns.Count - 1
            Dim W As Integer = fileINI.LeggiChiave(Me.Parent.Name & lvAna.Name & i, 0)
            If W > 0 Then lvAna.Columns(i).Width = W
        Next
    End Sub
    Public Sub SalvaStatoCtl(ByVal fileINI As Landador.Configurazione.INI)
        ' Writes the same keys that CaricaStatoCtl reads back.
        fileINI.ScriviChiave(Me.Parent.Name & tc.Name, tc.SelectedIndex)
        Dim i As Integer
        For i = 0 To lv.Columns.Count - 1
            fileINI.ScriviChiave(Me.Parent.Name & lv.Name & i, lv.Columns(i).Width)
        Next
        For i = 0 To lvAna.Columns.Count - 1
            fileINI.ScriviChiave(Me.Parent.Name & lvAna.Name & i, lvAna.Columns(i).Width)
        Next
    End Sub
#End Region


#Region " Common methods "
    ''' <summary>
    ''' Clears and refills both lists for mGruppo, so row i shows element (mGruppo - 1, i). For
    ''' example, Gruppo 3 shows mAllarmi(2, 0) to mAllarmi(2, 15). It needs LoadData to have set the
    ''' arrays first.
    ''' </summary>
    Private Sub aggiornaLV()
        mEnableCheck = True
        Dim i As Integer
        With lv.Items
            .Clear()
            For i = 0 To 15
                Dim a As Allarme = mAllarmi(mGruppo - 1, i)
                Dim li As Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(a.Nome)
                ' The box is checked when EnabledValue is nonzero.
                li.Checked = (a.EnabledValue <> 0)
                li.SubItems.Add(a.Descrizione)
                li.SubItems.Add(a.NomeVar)
                li.SubItems.Add(a.Bit.ToString)
                ' IIf returns Object, hence the ToString.
                li.SubItems.Add(IIf(a.Negato, Landador.Testi.TestiComuni.Si, Landador.Testi.TestiComuni.No).ToString)
                li.SubItems.Add(a.DurataFiltro.ToString)
                li.SubItems.Add(IIf(a.SMSRientro, Landador.Testi.TestiComuni.Si, Landador.Testi.TestiComuni.No).ToString)
                ' The Tag keeps the alarm so that the edit and reset handlers reach it without a
                ' lookup.
                li.Tag = a

                .Add(li)
            Next
        End With
        With lvAna.Items
            .Clear()
            For i = 0 To 15
                Dim a As AllarmeAna = mAllarmiAna(mGruppo - 1, i)
                Dim li As Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(a.Nome)
                li.Checked = (a.EnabledValue <> 0)
                li.SubItems.Add(a.Descrizione)
                li.SubItems.Add(a.NomeVar)
                li.SubItems.Add(a.SogliaInf.ToString)
                li.SubItems.Add(a.SogliaSup.ToString)
                li.SubItems.Add(a.DurataFiltro.ToString)
                li.Tag = a

                .Add(li)
            Next
        End With
        ' From here on, user check clicks are reverted.
        mEnableCheck = False
    End Sub
#End Region

#Region " Control events "

#Region " Mouse events "
    Private Sub lv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.DoubleClick
        If lv.SelectedItems.Count > 0 Then
            Dim li As System.Windows.Forms.ListViewItem = lv.SelectedItems(0)
            Dim ea As frmEditAllarme = New frmEditAllarme(CType(li.Tag, Allarme), mTWS)
            ' The index is taken before the dialog because aggiornaLV replaces every item; the
            ' same index again holds the same row after the rebuild, since the row order comes
            ' from the array.
            Dim index As Integer = li.Index
            If ea.ShowDialog = DialogResult.OK Then aggiornaLV()
            ea.Dispose()
            lv.Items(index).Selected = True
        End If
    End Sub

    Private Sub lvAna_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvAna.DoubleClick
        If lvAna.SelectedItems.Count > 0 Then
            Dim li As System.Windows.Forms.ListViewItem = lvAna.SelectedItems(0)
            Dim ea As frmEditAllarmeAna = New frmEditAllarmeAna(CType(li.Tag, AllarmeAna), mTWS)
            Dim index As Integer = li.Index
            If ea.ShowDialog = DialogResult.OK Then aggiornaLV()
            ea.Dispose()
            lvAna.Items(index).Selected = True
        End If
    End Sub

    Private Sub lv_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lv.ItemCheck
        ' Reverting NewValue keeps the box as it was, so enabling changes only through the edit
        ' dialog.
        If Not mEnableCheck Then e.NewValue = e.CurrentValue
    End Sub

    Private Sub lvAna_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvAna.ItemCheck
        If Not mEnableCheck Then e.NewValue = e.CurrentValue
    End Sub
#End Region

#Region " Menu events "
    Private Sub mnuCancella_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCancella.Click
        If lv.SelectedItems.Count > 0 Then
            If MessageBox.Show(TestiNs.TestiLoc.Allarme.CancellareAllarmeSelezionato, Res.CommonRes.ZNET_Name, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.OK Then

                ' The reset empties the names and description, sets the filter to 1 and the bit to
                ' 0, turns SMS, mail and negation off, and turns SMSRientro on; the lists are then
                ' rebuilt to show it.
                Dim a As Allarme = CType(lv.SelectedItems(0).Tag, Allarme)
                With a
                    .Nome = ""
                    .NomeVar = ""
                    .DurataFiltro = 1
                    .Descrizione = ""
                    .Bit = 0
                    .EnabledSMS = False
                    .EnabledMAIL = False
                    .Negato = False
                    .SMSRientro = True
                End With
                aggiornaLV()
            End If
        End If
    End Sub

    Private Sub mnuCancellaAna_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCancellaAna.Click
        If lvAna.SelectedItems.Count > 0 Then
            If MessageBox.Show(TestiNs.TestiLoc.Allarme.CancellareAllarmeSelezionato, Res.CommonRes.ZNET_Name, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                Dim a As AllarmeAna = CType(lvAna.SelectedItems(0).Tag, AllarmeAna)
                With a
                    .Nome = ""
                    .NomeVar = ""
                    .DurataFiltro = 1
                    .Descrizione = ""
                    .EnabledSMS = False
                    .EnabledMAIL = False
                    ' Analog resets also restore the thresholds to 10 and 90.
                    .SogliaInf = 10
                    .SogliaSup = 90
                End With
                aggiornaLV()
            End If
        End If
    End Sub
#End Region

#End Region
End Class

' Lists the digital and analog standard alarms held by the TWS passed to the constructor, in two
' list views on separate tabs, and lets the user add, edit and delete them. Every change goes
' straight into mTWS.AllarmiStd or mTWS.AllarmiAnaStd, and AggiornaLV then rebuilds both lists
' from those collections, storing each alarm object in its row's Tag. The edit and delete handlers
' read the alarm back from the Tag of the first selected row. Creation is capped at MAX_ALARM per
' kind, and the help topic comes from the Tag of the current tab page.
Partial Public Class frmAllarmiStd
    Implements IChiusura

    ''' <summary>
    ''' True only while AggiornaLV builds rows; whenever it is False, the ItemCheck handlers revert
    ''' any check change.
    ''' </summary>
    Private EnableCheck As Boolean
    ''' <summary>
    ''' Owner of both alarm collections; set once by the constructor and read by every list, add,
    ''' edit and delete method.
    ''' </summary>
    Private mTWS As TWS

    Public Sub New(ByVal t As TWS)
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        mTWS = t
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PlcTWS.ControllaAllarmi()
        tc.SelectedIndex = 0
        AggiornaLV()
    End Sub

    Private Sub AggiornaLV()
        Dim I As Integer
        Dim A As AllarmeDigitale
        Dim AA As AllarmeAnalogico
        Dim Ele As ListViewItem

        ' Raised before the rows are built so the Checked values set below are not reverted by
        ' lv_ItemCheck and lvAna_ItemCheck.
        EnableCheck = True
        'Allarmi
        With lv.Items
            .Clear()
            For I = 0 To mTWS.AllarmiStd.Count - 1
                A = mTWS.AllarmiStd(I)
                Ele = New ListViewItem(A.Nome)
                ' The Enabled flag shows as the check mark.
                Ele.Checked = A.Enabled
                Ele.SubItems.Add(A.Descrizione)
                Ele.SubItems.Add(A.NomeVar)
                Ele.SubItems.Add(A.Bit.ToString)
                ' Shows the localized Yes or No text for the Negato flag.
                Ele.SubItems.Add(CStr(IIf(A.Negato, Landador.Testi.TestiComuni.Si, Landador.Testi.TestiComuni.No)))
                Ele.Tag = A
                .Add(Ele)
            Next
        End With
        'AllarmiAna
        With lvAna.Items
            .Clear()
            For I = 0 To mTWS.AllarmiAnaStd.Count - 1
                AA = mTWS.AllarmiAnaStd(I)
                Ele = New ListViewItem(AA.Nome)
                Ele.Checked = AA.Enabled
                Ele.SubItems.Add(AA.Descrizione)
                Ele.SubItems.Add(AA.NomeVar)
                Ele.SubItems.Add(AA.SogliaInf.ToString)
                Ele.SubItems.Add(AA.SogliaSup.ToString)
                Ele.Tag = AA
                .Add(Ele)
            Next
        End With
        EnableCheck = False
    End Sub

    Private Sub lv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.DoubleClick
        EditAlarm()
    End Sub
    Private Sub lvAna_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvAna.DoubleClick
        Dim it As ListViewItem
        Dim nEvento As frmEditAllarmeAnaStd
        Dim i As Integer
        If lvAna.SelectedItems.Count > 0 Then
            it = lvAna.SelectedItems(0)
            ' The dialog edits the alarm taken from the row's Tag; on OK the lists are rebuilt to
            ' show the result.
            nEvento = New frmEditAllarmeAnaStd(CType(it.Tag, AllarmeAnalogico))
            ' The index is saved before the dialog because AggiornaLV replaces every item; since
            ' rows keep collection order, index i finds the same alarm again, e.g. the third row
            ' stays at index 2.
            i = it.Index
            If nEvento.ShowDialog = Windows.Forms.DialogResult.OK Then
                AggiornaLV()
            End If
            ' Reselects the row whether the dialog was confirmed or cancelled.
            lvAna.Items(i).Selected = True
        End If
    End Sub

    Private Sub lv_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lv.ItemCheck
        ' Any check change outside AggiornaLV is reverted, so the checkboxes only display
        ' Enabled and cannot be toggled by the user.
        If Not EnableCheck Then e.NewValue = e.CurrentValue
    End Sub
    ''' <summary>
    ''' Same revert rule as lv_ItemCheck, applied to the analog list.
    ''' </summary>
    Private Sub lvAna_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvAna.ItemCheck
        If Not EnableCheck Then e.NewValue = e.CurrentValue
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' Tab 0 holds digital alarms; any other tab index creates an analog alarm.
        If tc.SelectedIndex = 0 Then NewAlarm() Else NewAlarmAna()
    End Sub

    Private Sub mnuCancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancella.Click
        Dim A As AllarmeDigitale
        If lv.SelectedItems.Count > 0 Then
            ' Deletion needs OK in the confirmation box; Cancel leaves the collection untouched.
            If MessageBox.Show(TestiNs.TestiLoc.Allarme.CancellareAllarmeSelezionato, Res.CommonRes.ZNET_Name, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                A = CType(lv.SelectedItems(0).Tag, AllarmeDigitale)

                mTWS.AllarmiStd.Remove(A)

                AggiornaLV()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Analog counterpart of mnuCancella_Click, removing the first selected analog alarm after the
    ''' same confirmation.
    ''' </summary>
    Private Sub mnuCancellaAna_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCancellaAna.Click
        Dim AA As AllarmeAnalogico
        If lvAna.SelectedItems.Count > 0 Then
            If MessageBox.Show(TestiNs.TestiLoc.Allarme.CancellareAllarmeSelezionato, Res.CommonRes.ZNET_Name, MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.OK Then
                AA = CType(lvAna.SelectedItems(0).Tag, AllarmeAnalogico)

                mTWS.AllarmiAnaStd.Remove(AA)

                AggiornaLV()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always True, so this form never reports invalid data.
    ''' </summary>
    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return True
        End Get
    End Property

    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Public Sub Salva() Implements IChiusura.Salva

    End Sub

    ''' <summary>
    ''' Per-kind limit: with 32 alarms of a kind already present, New for that kind returns without
    ''' any message.
    ''' </summary>
    Private Const MAX_ALARM As Integer = 32
    Public Sub NewAlarmAna()
        Dim A As AllarmeAnalogico
        Dim nFrm As frmEditAllarmeAnaStd

        If mTWS.AllarmiAnaStd.Count >= MAX_ALARM Then
            Exit Sub
        End If

        ' The alarm is added to the collection only after OK, so a cancelled dialog leaves the
        ' collection unchanged.
        A = New AllarmeAnalogico()
        nFrm = New frmEditAllarmeAnaStd(A)
        If nFrm.ShowDialog() = DialogResult.OK Then
            mTWS.AllarmiAnaStd.Add(A)
            AggiornaLV()
            ' AggiornaLV builds rows in collection order, so Count - 1 selects the last row, where
            ' the new alarm lands when Add appends it.
            lvAna.Items(mTWS.AllarmiAnaStd.Count - 1).Selected = True
        End If
    End Sub
    Public Sub NewAlarm()
        Dim A As AllarmeDigitale
        Dim nFrm As frmEditAllarmeStd

        If mTWS.AllarmiStd.Count >= MAX_ALARM Then
            Exit Sub
        End If

        A = New AllarmeDigitale()
        ' Unlike the analog editor, the digital one receives its alarm through the AllarmeStd
        ' property rather than the constructor.
        nFrm = New frmEditAllarmeStd
        nFrm.AllarmeStd = A
        If nFrm.ShowDialog() = DialogResult.OK Then
            mTWS.AllarmiStd.Add(A)
            AggiornaLV()
            lv.Items(mTWS.AllarmiStd.Count - 1).Selected = True
        End If
    End Sub
    ''' <summary>
    ''' Digital counterpart of the lvAna double-click handler, reached from lv_DoubleClick; it keeps
    ''' the selected index across the refresh the same way.
    ''' </summary>
    Public Sub EditAlarm()
        Dim it As ListViewItem
        Dim nEvento As frmEditAllarmeStd
        Dim i As Integer
        If lv.SelectedItems.Count > 0 Then
            it = lv.SelectedItems(0)
            nEvento = New frmEditAllarmeStd
            nEvento.AllarmeStd = CType(it.Tag, AllarmeDigitale)
            i = it.Index
            If nEvento.ShowDialog = Windows.Forms.DialogResult.OK Then
                AggiornaLV()
            End If
            lv.Items(i).Selected = True
        End If
    End Sub

    Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If e.KeyCode = Keys.F1 Then
            ' The current tab page's Tag serves as the help topic, so each page needs a Tag set
            ' for F1 to open help.
            Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(tc.SelectedPage.Tag.ToString, Nothing)
    End Sub
End Class

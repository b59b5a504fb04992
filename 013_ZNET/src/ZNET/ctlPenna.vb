' Edits one pen row. A combo box bound through a binding source picks a Channel from a list. A
' colored label, a visibility check box and scale/offset text boxes complete the row. Picking a
' channel stores the Channel and refreshes the begin/end scale labels. Color, channel and
' visibility changes all raise TextChanged as a general change signal, and the cancel label raises
' ToRemove for the host to act on. Setting packs or restores the whole row as PenSettings. A
' shared last-selected index lets a newly filled row preselect the channel most recently picked in
' any row.
Imports System.ComponentModel

Namespace ZNET
Friend Class ctlPenna
#Region "FIELDS"
    ''' <summary>
    ''' Owned list: the ListaCanali setter copies items into it instead of keeping the caller's
    ''' list.
    ''' </summary>
    Private mListaCanali As List(Of Channel) = New List(Of Channel)
    Private mTrendControl As TrendControl
    Private mRow As Channel
    Private mChecked As Boolean
    Private mIndex As Integer
    ''' <summary>
    ''' Shared by all instances. It is -1 when nothing is selected and is rewritten by every row's
    ''' SelectedIndexChanged.
    ''' </summary>
    Private Shared mLastChannelIndex As Integer = -1
#End Region


#Region "CONSTRUCTOR"
    ''' <summary>
    ''' Chains to the parameterless constructor first, so the designer components exist before the
    ''' trend control is stored.
    ''' </summary>
    Public Sub New(ByVal ctl As TrendControl)
        Me.New()
        mTrendControl = ctl
    End Sub
    Public Sub New()
        MyBase.New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If Not Me.DesignMode Then
            ' Limits apply only at run time and are given as strings. Offset reuses the scale's
            ' range of minus to plus one billion.
            txtScale.MinValue = "-1000000000"
            txtScale.MaxValue = "1000000000"
            txtOffset.MinValue = txtScale.MinValue
            txtOffset.MaxValue = txtScale.MaxValue
        End If
    End Sub
#End Region

#Region "PROPERTIES"
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Setting() As PenSettings
        Get
            ' Builds a new PenSettings on every read, with the color as an ARGB integer and the
            ' channel as its name (empty when none).
            Return New PenSettings() With {.Colore = Colore.ToArgb, .CanaleSelezionato = Canale, .Selected = Checked, .Scale = txtScale.Text, .Offset = txtOffset.Text}
        End Get
        Set(ByVal s As PenSettings)
            Colore = Color.FromArgb(s.Colore)
            ' Selecting the channel by value raises SelectedValueChanged, which updates mRow and
            ' the scale labels before the remaining fields are applied.
            cmbPenna.SelectedValue = s.CanaleSelezionato
            Checked = s.Selected
            txtScale.Text = s.Scale.ToString
            txtOffset.Text = s.Offset.ToString
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property ChannelRow() As Channel
        Get
            Return mRow
        End Get
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property EndScale() As Double
        Get
            ' Without a channel the scale reads as 0 to 100.
            If mRow Is Nothing Then Return 100
            Return mRow.EndScale
        End Get
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property BeginScale() As Double
        Get
            If mRow Is Nothing Then Return 0
            Return mRow.BeginningScale
        End Get
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Canale() As String
        Get
            If mRow Is Nothing Then Return String.Empty
            Return mRow.Name
        End Get
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Checked() As Boolean
        Get
            Return chkVisible.Checked
        End Get
        Set(ByVal value As Boolean)
            chkVisible.Checked = value
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ListaCanali() As List(Of Channel)
        Get
            Return mListaCanali
        End Get
        Set(ByVal value As List(Of Channel))
            ' The list is cleared, then refilled, then detached from the binding source. An empty
            ' or Nothing value leaves the combo deselected and disabled and stops there.
            mListaCanali.Clear()
            If Not value Is Nothing Then mListaCanali.AddRange(value)
            bsChannelTable.DataSource = Nothing


            If mListaCanali.Count = 0 Then
                cmbPenna.SelectedIndex = -1
                cmbPenna.Enabled = False
                Return
            Else
                cmbPenna.Enabled = True
            End If
            ' The shared index is read into a local before binding, so a selection change raised
            ' while binding, which rewrites mLastChannelIndex, cannot lose the value to restore.
            Dim index As Integer = mLastChannelIndex

            bsChannelTable.DataSource = mListaCanali

            ' Restored only when in range. A last index of 3 with two channels is ignored, leaving
            ' whatever selection binding produced.
            If index >= 0 AndAlso index < mListaCanali.Count Then
                cmbPenna.SelectedIndex = index
            End If
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Colore() As Color
        Get
            Return lblColore.BackColor
        End Get
        Set(ByVal value As Color)
            lblColore.BackColor = value
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property Index() As Integer
        Get
            Return mIndex
        End Get
        Set(value As Integer)
            mIndex = value
        End Set
    End Property
#End Region

#Region "METHODS"
    ''' <summary>
    ''' An empty or Nothing name clears the selection and hides the pen. Any other name is selected
    ''' by value and marks the pen visible, even if no channel matches.
    ''' </summary>
    Public Sub SetCanale(ByVal nome As String)
        If String.IsNullOrEmpty(nome) Then
            cmbPenna.SelectedIndex = -1
            Me.Checked = False
        Else
            cmbPenna.SelectedValue = nome
            Me.Checked = True
        End If

    End Sub
#End Region

#Region "EVENTS"
    ''' <summary>
    ''' The dialog opens on the current color, and only OK applies the choice.
    ''' </summary>
    Private Sub lblColore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColore.Click
        Dim cdg As New ColorDialog
        With cdg
            Dim l = DirectCast(sender, Label)
            .Color = l.BackColor
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                l.BackColor = .Color
                OnTextChanged(e)
            End If
        End With
    End Sub
    Private Sub lblValori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblValori.Click
    End Sub
    Private Sub cmbPenna_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPenna.SelectedValueChanged
        If cmbPenna.SelectedIndex <> -1 Then
            ' SelectedItem is the bound Channel. With no selection mRow is cleared, and the labels
            ' fall back to 0 and 100.
            mRow = cmbPenna.SelectedItem
        Else
            mRow = Nothing
        End If
        lblInizioScala.Text = BeginScale.ToString
        lblFondoScala.Text = EndScale.ToString
        OnTextChanged(e)
    End Sub
    Private Sub chkVisible_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVisible.CheckedChanged
        ' Mirrors the box in mChecked, but the Checked property reads the check box itself.
        mChecked = chkVisible.Checked
        OnTextChanged(e)
    End Sub
    Private Sub lblCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCancel.Click
        OnToRemove()
    End Sub
#End Region

#Region "events send to form"
    ''' <summary>
    ''' The control does not remove itself; a handler in the host must do it.
    ''' </summary>
    Public Event ToRemove(ByVal sender As Object, ByVal e As EventArgs)
    Protected Sub OnToRemove()
        RaiseEvent ToRemove(Me, EventArgs.Empty)
    End Sub
#End Region

    Private Sub cmbPenna_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPenna.SelectedIndexChanged
        ' Every row writes the shared index, including -1 when its selection is cleared.
        mLastChannelIndex = cmbPenna.SelectedIndex
    End Sub

End Class
End Namespace

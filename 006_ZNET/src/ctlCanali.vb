' A user control that shows the data set's Channels table in a grid bound to it, with the
' unit-of-measure column shown through a lookup map of unit names. Init binds the grid once.
' Loading and project state changes both call enableButtons, which locks the editable columns
' while the project is recording. Row changes in the channels table are passed on as TextChanged,
' so the control's owner learns of edits.
Imports ZNET.DataRec
Imports ZNET.DataRec.DataRecDS
Imports System.Collections.Specialized

Public Class ctlCanali
    Private mTables As DataRecDS
    Private WithEvents mPrj As Project
    Private WithEvents mChannels As ZNET.DataRec.DataRecDS.ChannelsDataTable
    Private mUdmDataMap As ListDictionary

    ''' <summary>
    ''' The values are used as grid column indexes, so their order must match the grid's column
    ''' layout, starting with IDChannel at 0.
    ''' </summary>
    Private Enum columnName
        IDChannel
        ToDatabase
        Name
        Tag
        IsFormula
        UdM
        Description
    End Enum

    Public Sub Init(ByVal tables As DataRecDS)
        ' Only the first call binds, and later calls keep the first data set. Every call still
        ' refreshes the editing rights.
        If mTables Is Nothing Then
            mPrj = Progetto
            mTables = tables
            'Inizializzazione ComboBox UdM
            mUdmDataMap = New ListDictionary
            ' Key -1 with an empty name is added first, so it becomes index 0 in the combo editor.
            ' grd_ComboCloseUp relies on that position.
            mUdmDataMap.Add(-1, String.Empty)
            For Each row As UdMRow In tables.UdM
                mUdmDataMap.Add(row.IDUdM, row.Name)
            Next
            With grd
                .Cols(columnName.UdM).DataMap = mUdmDataMap

                .SetDataBinding(mTables, "Channels", True)
                ' Hooked to the same table the grid shows, so its row-changed handler follows grid
                ' edits.
                mChannels = mTables.Channels
                ' Row 0 is the fixed header, so a count above 1 means at least one data row
                ' exists.
                If .Rows.Count > 1 Then .Select(1, 1)
            End With
        End If
        enableButtons()
    End Sub

    Private Sub enableButtons()
        ' Before the handle exists this does nothing, so editing rights are applied when the
        ' control loads.
        If IsHandleCreated Then
            ' Editing is allowed only when a project exists and is not recording. The Name and
            ' IsFormula columns are not unlocked here.
            Dim tmp As Boolean = (mPrj IsNot Nothing AndAlso Not mPrj.Recording)

            grd.Cols(columnName.Tag).AllowEditing = tmp
            grd.Cols(columnName.ToDatabase).AllowEditing = tmp
            grd.Cols(columnName.Description).AllowEditing = tmp

            grd.Cols(columnName.UdM).AllowEditing = tmp
        End If
    End Sub

    Private Sub mPrj_StateChanged(ByVal sender As Object, ByVal e As StateChangedEventArgs) Handles mPrj.StateChanged
        enableButtons()
    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Dispose()
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'GRADIENTE
        With bp.Style.Blend
            .Style = Landador.Controlli.BlendStyle.Linear
            .StartColor = GradientColor2
            .FinishColor = GradientColor1
        End With

        With grd
            .Styles("Fixed").BackColor = GradientColor1
            .Cols(columnName.ToDatabase).Style.BackColor = Color.LemonChiffon
            .Cols(columnName.UdM).Style.BackColor = Color.LemonChiffon
            .Cols(columnName.Description).Style.BackColor = Color.LemonChiffon
        End With

        setHeaderText()
        enableButtons()
    End Sub

    Private Sub setHeaderText()
        With grd
            .Cols(columnName.ToDatabase).Caption = Risorse.Testi.CampionaSuDB
            .Cols(columnName.Name).Caption = Risorse.Testi.Name
            .Cols(columnName.Tag).Caption = "Tag"
            .Cols(columnName.IsFormula).Caption = Risorse.Testi.CanaleCalcolato
            .Cols(columnName.UdM).Caption = Risorse.Testi.UdM
            .Cols(columnName.Description).Caption = Landador.Testi.TestiComuni.Descrizione
        End With
    End Sub

    Private Sub mChannels_ChannelsRowChanged(ByVal sender As Object, ByVal e As ZNET.DataRec.DataRecDS.ChannelsRowChangeEvent) Handles mChannels.ChannelsRowChanged
        OnTextChanged(EventArgs.Empty)
    End Sub

    Private Sub grd_SetupEditor(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grd.SetupEditor
        If TypeOf (grd.Editor) Is ComboBox Then
            Dim cb As ComboBox = grd.Editor
            cb.MaxDropDownItems = 20
        End If
    End Sub

    Private Sub grd_ComboCloseUp(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grd.ComboCloseUp
        If e.Col = columnName.UdM Then
            ' Index 0 is the blank -1 entry, so choosing it stores a null unit instead of -1.
            If CType(grd.Editor, ComboBox).SelectedIndex = 0 Then
                grd.SetData(e.Row, e.Col, Nothing)
            End If
        End If
    End Sub

End Class

' A user control that lists the channels of a DataRecDS in a FlexGrid and lets the user edit, add,
' import and delete them, allowing edits only while the project is disconnected. Init binds the
' grid to the dataset's Channels table once and builds the unit-of-measure combo map.
' enableButtons reapplies edit permissions on load and on every project state change. Adding or
' editing a non-calculated channel first needs a connection row, taken directly when only one
' exists or picked in a dialog otherwise, and then a TWS project loaded through getTWS, which
' caches the last one read. Channel row changes and deletions raise TextChanged, so a host can
' tell the data changed.
Imports System.Collections.Specialized
Imports C1.Win.C1FlexGrid
Imports Landador.Controlli
Imports Landador.Extensions
Imports ZNET.DataRec

Namespace ZNET
Public Class ctlCanali

    ''' <summary>
    ''' Taken from modMainDR.Progetto in Init; its StateChanged drives enableButtons, and it
    ''' resolves project paths in getTWS and removes channels in deleteRow.
    ''' </summary>
    Private WithEvents mPrj As Project
    ''' <summary>
    ''' Held WithEvents only so that any channel row change raises TextChanged on the control.
    ''' </summary>
    Private WithEvents mChannels As ZNET.DataRec.DataRecDS.ChannelsDataTable
    Private mDS As ZNET.DataRec.DataRecDS
    ''' <summary>
    ''' Unit-of-measure combo map: key -1 holds the empty entry, every other key is an IDUdM mapped
    ''' to its name.
    ''' </summary>
    Private mUdmDataMap As ListDictionary
    ''' <summary>
    ''' Last TWS project read by getTWS; reused while the resolved file name matches, Nothing after
    ''' a failed read.
    ''' </summary>
    Private mTWS As TWS = Nothing

    ''' <summary>
    ''' The values are cast straight to grid column indices, so their order must match the column
    ''' order of grd.
    ''' </summary>
    Private Enum columnName
        IDChannel
        ZNet
        ToDatabase
        Name
        Tag
        IsFormula
        UdM
        ISTec
        FSTec
        M
        Q
        Description
    End Enum
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
    End Sub
    ''' <summary>
    ''' Only the first call binds anything, because mDS is set there; later calls, even with another
    ''' dataset, just refresh the edit permissions.
    ''' </summary>
    Public Sub Init(ByVal tables As ZNET.DataRec.DataRecDS)
        If mDS Is Nothing Then
            mPrj = modMainDR.Progetto
            mDS = tables
            mUdmDataMap = New ListDictionary
            ' ListDictionary keeps insertion order, so this blank entry is index 0 in the combo,
            ' which grd_ComboCloseUp relies on; a repeated IDUdM in the loop below would make Add
            ' throw.
            mUdmDataMap.Add(-1, String.Empty) 'aggiungo elemento null
            For Each udm As DataRecDS.UdMRow In tables.UdM
                mUdmDataMap.Add(udm.IDUdM, udm.Name)
            Next
            With grd
                ' Header row doubled in height so the captions can wrap onto two lines.
                .Rows(0).Height = .Rows(0).HeightDisplay * 2
                CType(.Cols(CInt(columnName.UdM)), RowCol).DataMap = mUdmDataMap
                mChannels = mDS.Channels
                bsChannelsDataTable.DataSource = mChannels


                ' Row 0 is the header, so this selects the first data row only when the table has
                ' at least one channel.
                If .Rows.Count > 1 Then .Select(1, 1)
            End With
        End If
        ' Outside the guard so that every Init call reapplies the permissions.
        enableButtons()
    End Sub

    ''' <summary>
    ''' Editing is allowed only when a project exists and its state is Disconnesso; Tag is never
    ''' editable, and the IsFormula, ZNet, IDChannel, M and Q columns are left as the designer set
    ''' them.
    ''' </summary>
    Private Sub enableButtons()
        ' Before the handle exists nothing is applied; ctl_Load calls this again, so the
        ' permissions still take effect once the control is shown.
        If Me.IsHandleCreated Then 'altrimenti non posso invocare ed, esempio se si è aperto progetto TWS
            Dim enable As Boolean
            enable = mPrj IsNot Nothing AndAlso mPrj.Stato = StatoEnum.Disconnesso
            With grd
                CType(.Cols(CInt(columnName.Name)), RowCol).AllowEditing = enable
                CType(.Cols(CInt(columnName.Tag)), RowCol).AllowEditing = False
                CType(.Cols(CInt(columnName.ToDatabase)), RowCol).AllowEditing = enable
                CType(.Cols(CInt(columnName.UdM)), RowCol).AllowEditing = enable
                CType(.Cols(CInt(columnName.ISTec)), RowCol).AllowEditing = enable
                CType(.Cols(CInt(columnName.FSTec)), RowCol).AllowEditing = enable
                CType(.Cols(CInt(columnName.Description)), RowCol).AllowEditing = enable
                .AllowDelete = enable
            End With
        End If
    End Sub

    Private Sub mPrj_StateChanged(sender As Object, e As StateChangedEventArgs) Handles mPrj.StateChanged
        enableButtons()
    End Sub

    Private Sub btnChiudi_Click(sender As System.Object, e As System.EventArgs) Handles btnChiudi.Click
        ' The close button disposes the control itself rather than a parent form.
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Colours the panel and header, sets captions, then applies permissions now that the handle
    ''' exists.
    ''' </summary>
    Private Sub ctl_Load(sender As [Object], e As EventArgs) Handles MyBase.Load
        With bp.Style.Blend
            .Style = BlendStyle.ForwardDiagonal
            .StartColor = GradientColor2
            .FinishColor = GradientColor1
        End With
        Me.setHeaderText()
        Me.enableButtons()
    End Sub

    Private Sub setHeaderText()
        With grd
            .Styles("Fixed").BackColor = GradientColor1
            .Styles("Fixed").TextAlign = TextAlignEnum.CenterCenter
            ' Greys the IsFormula column so it reads like the fixed cells.
            CType(.Cols(CInt(columnName.IsFormula)), RowCol).Style.BackColor = SystemColors.Control
            .Cols(CInt(columnName.ZNet)).Caption = Risorse.Testi.IndirizzoPortaCOM
            .Cols(CInt(columnName.ToDatabase)).Caption = Risorse.Testi.CampionaSuDB
            .Cols(CInt(columnName.Name)).Caption = Risorse.Testi.Name
            .Cols(CInt(columnName.Tag)).Caption = "Tag"
            .Cols(CInt(columnName.IsFormula)).Caption = Risorse.Testi.CanaleCalcolato
            .Cols(CInt(columnName.UdM)).Caption = Risorse.Testi.UdM
            .Cols(CInt(columnName.ISTec)).Caption = Risorse.Testi.ISTec
            .Cols(CInt(columnName.FSTec)).Caption = Risorse.Testi.FSTec
            .Cols(CInt(columnName.Description)).Caption = Landador.Testi.TestiComuni.Descrizione
        End With
    End Sub

    ''' <summary>
    ''' Supplies the unbound column: empty for calculated channels, otherwise the project name of
    ''' the channel's connection, read through the DataRowView behind the grid row.
    ''' </summary>
    Private Sub grd_GetUnboundValue(sender As Object, e As C1.Win.C1FlexGrid.UnboundValueEventArgs) Handles grd.GetUnboundValue
        Dim r As DataRecDS.ChannelsRow = CType(CType(grd.Rows(e.Row).DataSource, DataRowView).Row, DataRecDS.ChannelsRow)
        If r.ISFormula Then
            e.Value = String.Empty
        Else
            e.Value = r.ConnectionRow.NomeProgettoZNET ' attualmente si suppone solo files .zprj non .tfm
        End If
    End Sub

    ''' <summary>
    ''' Any change to any channel row, including the field writes in btnAddChannels2_Click, raises
    ''' TextChanged.
    ''' </summary>
    Private Sub mChannels_ChannelsRowChanged(sender As Object, e As ZNET.DataRec.DataRecDS.ChannelsRowChangeEvent) Handles mChannels.ChannelsRowChanged
        Me.OnTextChanged(EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Lets combo editors, such as the UdM list, show up to 20 items before scrolling.
    ''' </summary>
    Private Sub grd_SetupEditor(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles grd.SetupEditor
        If TypeOf (grd.Editor) Is ComboBox Then
            CType(grd.Editor, ComboBox).MaxDropDownItems = 20
        End If
    End Sub

    ''' <summary>
    ''' Index 0 is the blank entry stored under key -1 in Init, so the cell is cleared to Nothing
    ''' instead of keeping -1.
    ''' </summary>
    Private Sub grd_ComboCloseUp(sender As Object, e As RowColEventArgs) Handles grd.ComboCloseUp
        If e.Col = CInt(columnName.UdM) AndAlso CType(grd.Editor, ComboBox).SelectedIndex = 0 Then
            grd.SetData(e.Row, e.Col, Nothing) ' grd.Editor.Text non funziona, c'è sempre la coda
        End If
    End Sub

    ''' <summary>
    ''' Double-click on a cell cancels the grid's own handling and opens the edit dialog for that
    ''' channel; clicks on headers or empty space fall through.
    ''' </summary>
    Private Sub grd_BeforeDoubleClick(sender As Object, e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles grd.BeforeDoubleClick
        Dim flexgrid As C1.Win.C1FlexGrid.C1FlexGrid = DirectCast(sender, C1.Win.C1FlexGrid.C1FlexGrid)
        Dim hti As C1.Win.C1FlexGrid.HitTestInfo = flexgrid.HitTest(e.X, e.Y)
        If hti.Type = C1.Win.C1FlexGrid.HitTestTypeEnum.Cell Then
            e.Cancel = True
            Dim row As DataRecDS.ChannelsRow = Me.getChannelRow(hti.Row)
            If row IsNot Nothing Then
                Me.showEditChannel(row, False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Nothing as row means a new channel, and only then does calcolato choose the dialog; an
    ''' existing row goes by its own ISFormula flag, e.g. row Nothing with calcolato True opens
    ''' frmEditCanaleCalcolato for a new calculated channel.
    ''' </summary>
    Private Sub showEditChannel(row As DataRecDS.ChannelsRow, calcolato As Boolean)
        If If(row Is Nothing, calcolato, row.ISFormula) Then
            Dim f As New Finestre.frmEditCanaleCalcolato(Me.mDS, row)
            f.ShowDialog()
            f.Dispose()
        Else
            Dim connection As ZNET.DataRec.DataRecDS.ConnectionRow
            If row Is Nothing Then
                ' With no connections a new regular channel cannot be created, so the call
                ' silently returns.
                If Me.mDS.Connection.Count = 0 Then
                    Return
                ElseIf Me.mDS.Connection.Count = 1 Then
                    connection = mDS.Connection(0)
                Else
                    Dim f As New Finestre.frmSceltaConnessione(Me.mDS)
                    Dim result As DialogResult = f.ShowDialog()
                    If result <> DialogResult.OK Then
                        f.Dispose()
                        Return
                    End If
                    connection = f.Connection
                    f.Dispose()
                End If
            Else
                connection = row.ConnectionRow
            End If
            ' A missing or unreadable project gives Nothing here, which shows the error box and
            ' skips the dialog.
            Dim twsProgetto As TWS = Me.getTWS(connection)
            If twsProgetto IsNot Nothing Then
                Dim f As New Finestre.frmEditCanale(Me.mDS, twsProgetto, connection, row)
                f.ShowDialog()
                f.Dispose()
                ' Refreshes the grid so edits or additions made by the dialog appear.
                Me.bsChannelsDataTable.ResetBindings(False)
            Else
                MsgBox("Impossibile aprire il progetto TWS: {0}".FormatWith(connection.ProgettoZNET), MsgBoxStyle.Critical)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Resolves the connection's project to an absolute path and returns the cached TWS when it is
    ''' the same file; otherwise it reads a new one. Blank or missing paths and read exceptions
    ''' return Nothing and clear the cache, so the next call tries again. Switching between
    ''' connections A and B with different files rereads the project on each switch.
    ''' </summary>
    Private Function getTWS(ByVal connectionRow As DataRecDS.ConnectionRow) As TWS
        Dim progFileName As String = mPrj.DR.GetProgettoZNET_Abs(connectionRow.ProgettoZNET)
        If mTWS IsNot Nothing AndAlso mTWS.FileProgetto <> progFileName Then
            mTWS = Nothing
        End If
        If mTWS Is Nothing Then
            mTWS = New TWS(modMainDR.Logger)
            If progFileName.IsNotEmptyOrWhiteSpace AndAlso IO.File.Exists(progFileName) Then
                Try
                    mTWS.Leggi(progFileName, False, TWS.TargetType.ALLOC) 'allego i moduli visto che non mi servono
                Catch ex As Exception
                    mTWS = Nothing
                End Try
            Else
                mTWS = Nothing
            End If
        End If
        Return mTWS
    End Function

    ''' <summary>
    ''' Returns Nothing when the grid's current selection is in the fixed rows; otherwise returns
    ''' the ChannelsRow bound to the given grid row.
    ''' </summary>
    Private Function getChannelRow(row As Integer) As DataRecDS.ChannelsRow
        Dim r As DataRecDS.ChannelsRow = Nothing
        If grd.RowSel >= grd.Rows.Fixed Then
            r = CType(CType(grd.Rows(row).DataSource, DataRowView).Row, DataRecDS.ChannelsRow)
        End If
        Return r
    End Function

    ''' <summary>
    ''' Imports channels through frmAddChannels for one connection, chosen as in showEditChannel; on
    ''' OK the grid is refreshed and a message reports the updated and added counts.
    ''' </summary>
    Private Sub btnAddChannels_Click(sender As System.Object, e As System.EventArgs) Handles btnAddChannels.Click
        If mDS.Connection.Count = 0 Then Exit Sub
        Dim connection As ZNET.DataRec.DataRecDS.ConnectionRow
        If mDS.Connection.Count = 1 Then
            connection = mDS.Connection(0)
        Else
            Dim fsc As New Finestre.frmSceltaConnessione(Me.mDS)
            Dim result As DialogResult = fsc.ShowDialog()
            If result <> DialogResult.OK Then
                fsc.Dispose()
                Exit Sub
            End If
            connection = fsc.Connection
            fsc.Dispose()
        End If
        Dim twsProgetto As TWS = Me.getTWS(connection)
        Dim f As New Finestre.frmAddChannels(mDS, twsProgetto, connection)
        If f.ShowDialog() = DialogResult.OK Then
            bsChannelsDataTable.ResetBindings(False)
            MsgBox(Risorse.Testi.AddChannels.FormatWith(f.NumVarUpdated, f.NumVarAdded))
        End If
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Imports the variables picked from the TWS project: a channel with the same name is updated
    ''' in place, otherwise a new row is added for the chosen connection.
    ''' </summary>
    Private Sub btnAddChannels2_Click(sender As Object, e As EventArgs) Handles btnAddChannels2.Click
        If mDS.Connection.Count = 0 Then Exit Sub
        Dim connection As ZNET.DataRec.DataRecDS.ConnectionRow
        If mDS.Connection.Count = 1 Then
            connection = mDS.Connection(0)
        Else
            Dim fsc As New Finestre.frmSceltaConnessione(Me.mDS)
            Dim result As DialogResult = fsc.ShowDialog()
            If result <> DialogResult.OK Then
                fsc.Dispose()
                Exit Sub
            End If
            connection = fsc.Connection
            fsc.Dispose()
        End If
        Dim twsProgetto As TWS = Me.getTWS(connection)
        If twsProgetto Is Nothing Then
            MsgBox("Impossibile aprire il progetto TWS: {0}".FormatWith(connection.ProgettoZNET), MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' After a successful getTWS, mTWS is the same object as twsProgetto.
        Dim f As New Finestre.frmSceltaVar(mTWS, False)
        If f.ShowDialog() = DialogResult.OK Then
            ' Each selected row may carry a word variable, a bit variable or both, handled one
            ' after the other; if both share a name, the bit pass overwrites the same channel.
            For Each sel As ZNET.DS.DsVariabili.SceltaVarRow In f.RigheSelezionate
                Dim var As ZNET.Variabili.Variable = sel.Variabile
                Dim varbit As ZNET.Variabili.VariableBit = sel.VariableBit
                Dim m As ZNET.Moduli.Modulo = Nothing
                If var IsNot Nothing Then
                    With var
                        ' Unnamed or disabled variables are skipped without touching any channel.
                        If .Nome.IsNotEmptyOrWhiteSpace AndAlso .Enabled Then
                            m = var.Modulo
                            Dim channelRow As DataRecDS.ChannelsRow = mDS.Channels.FindChannelByName(.Nome)
                            If channelRow Is Nothing Then
                                channelRow = mDS.Channels.NewChannelsRow
                                channelRow.ConnectionRow = connection
                                channelRow.Name = .Nome
                                mDS.Channels.AddChannelsRow(channelRow)
                            End If
                            channelRow.Description = .Descrizione
                            ' Bit -1 marks a whole-register channel; the bit path below stores the
                            ' bit index instead.
                            channelRow.Bit = -1
                            channelRow.Enabled = True
                            channelRow.IDDataType = CInt(.TipoDato)
                            channelRow.IDRegisterType = .TipoRegistro
                            channelRow.ISFormula = False

                            channelRow.VariableNumber = .Index 'varNumber
                            ' For a ZNET project every channel uses slave 1 and the variable
                            ' offset as address; otherwise slave and address come from module
                            ' address and register number. CShort throws OverflowException on
                            ' values outside the Short range.
                            If mTWS.IsZNET Then
                                channelRow.SlaveNumber = 1
                                channelRow.Address = CShort(.Offset) 'value
                            Else
                                channelRow.SlaveNumber = CShort(.IndirizzoModulo) 'slave
                                channelRow.Address = CShort(.NumRegistro) 'addr
                            End If
                            ' Without a module the channel gets ModuleNumber -1 and a block size
                            ' of 16.
                            If m Is Nothing Then
                                channelRow.ModuleNumber = -1  'modno
                                channelRow.BloccoMax = 16 ' 1 word
                            Else
                                channelRow.ModuleNumber = CShort(m.Index)
                                channelRow.BloccoMax = m.BloccoMax
                            End If
                            ' Scaling is read only for a nonzero data type with a module; if
                            ' GetScalatura reports not ok, the previous ISTec/FSTec values stay,
                            ' and on ok the engineering range is set equal to the technical range.
                            If .TipoDato > 0 AndAlso m IsNot Nothing Then
                                Dim ok As Boolean
                                Dim isTec As Double
                                Dim fsTec As Double
                                m.GetScalatura(.Index, ok, isTec, fsTec)
                                If ok Then
                                    channelRow.ISTec = CDec(isTec)
                                    channelRow.FSTec = CDec(fsTec)
                                    channelRow.ISIng = channelRow.ISTec
                                    channelRow.FSIng = channelRow.FSTec
                                End If
                            End If
                        End If
                    End With
                End If
                If varbit IsNot Nothing Then
                    With varbit
                        If (.Nome.IsNotEmptyOrWhiteSpace AndAlso .Enabled) Then
                            m = .Modulo
                            Dim channelRow As DataRecDS.ChannelsRow = mDS.Channels.FindChannelByName(.Nome)
                            If channelRow Is Nothing Then
                                channelRow = mDS.Channels.NewChannelsRow
                                channelRow.ConnectionRow = connection
                                channelRow.Name = .Nome
                                mDS.Channels.AddChannelsRow(channelRow)
                            End If
                            channelRow.Description = .Descrizione
                            channelRow.SlaveNumber = CShort(.Variabile.IndirizzoModulo) 'slave
                            channelRow.Address = CShort(.Variabile.NumRegistro) 'addr
                            channelRow.Bit = CShort(.Bit)
                            channelRow.Enabled = True
                            channelRow.IDDataType = 0
                            channelRow.IDRegisterType = .Variabile.TipoRegistro
                            channelRow.ISFormula = False

                            channelRow.VariableNumber = .Variabile.Index 'varNumber
                            channelRow.ModuleNumber = CShort(m.Index)
                            channelRow.BloccoMax = m.BloccoMax
                        End If
                    End With
                End If
            Next
            ' Commits every pending change in Channels, not only the rows imported here, so they
            ' no longer show as added or modified.
            Me.mDS.Channels.AcceptChanges()
        End If
        f.Dispose()
    End Sub
    Private Sub btnAddChannel_Click(sender As System.Object, e As System.EventArgs) Handles btnAddChannel.Click
        Me.showEditChannel(Nothing, False)
    End Sub

    Private Sub btnAddChannelCalcolato_Click(sender As System.Object, e As System.EventArgs) Handles btnAddChannelCalcolato.Click
        Me.showEditChannel(Nothing, True)
    End Sub
    ''' <summary>
    ''' Does the removal itself through deleteRow and cancels the grid's delete, so the project's
    ''' channel list and the dataset stay in step.
    ''' </summary>
    Private Sub grd_BeforeDeleteRow(sender As Object, e As RowColEventArgs) Handles grd.BeforeDeleteRow
        Me.deleteRow(e.Row)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Removes the channel from the project's Canali by its IDChannel text key, then takes the row
    ''' out of the table, refreshes the grid and raises TextChanged.
    ''' </summary>
    Private Sub deleteRow(row As Integer)
        Dim channelRow = Me.getChannelRow(row)
        If channelRow Is Nothing Then Exit Sub
        mPrj.Canali.Remove(channelRow.IDChannel.ToString)
        mDS.Channels.RemoveChannelsRow(channelRow)
        bsChannelsDataTable.ResetBindings(False)
        Me.OnTextChanged(EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' Context-menu delete acts on the grid's current row.
    ''' </summary>
    Private Sub miCancella_Click(sender As Object, e As EventArgs) Handles miCancella.Click
        Me.deleteRow(grd.Row)
    End Sub

    ''' <summary>
    ''' The menu opens only when deleting is allowed, which enableButtons sets from the project
    ''' state.
    ''' </summary>
    Private Sub cms_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cms.Opening
        e.Cancel = Not Me.grd.AllowDelete
    End Sub
End Class
End Namespace

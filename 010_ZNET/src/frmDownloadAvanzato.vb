' Lets the user move files between a local folder browser (expBrowser) and an FTP server listed in
' lvFTP, and create, delete and edit files on either side. Each remote action starts with a
' Begin... call on ClientFTP and then shows the mStato status window with a cancel option. The
' outcome arrives in ftp_CommandCompleted, ftp_GetListCompleted or ftp_Failed, which close or
' relabel that window. Batches share mFileIndex and mFileCount: the click handler starts the first
' item, and each completion event starts the next one until the count is reached or mCancel is
' set. mEdit marks the download, edit and upload cycle so that completions handle a temp file
' instead of a batch.
Imports System.IO
Imports Landador.FTP
Imports Landador.Background

Public Class frmDownloadAvanzato

#Region " Codice generato da Progettazione Windows Form "
    ''' <summary>
    ''' Text put in the second column of lvFTP for directory rows. elimina and lvFTP_DoubleClick
    ''' compare against it to tell folders from files.
    ''' </summary>
    Const DIR As String = "DIR"
    ''' <summary>
    ''' Set by ftp_Failed or by a failed listing, and cleared by resetFlag before each operation.
    ''' btnModificaFTP reads it to decide whether to open the editor.
    ''' </summary>
    Private mErrore As Boolean

    ''' <summary>
    ''' The stored TWS supplies the project folder, server address, FTP port and credentials that
    ''' frm_Load uses.
    ''' </summary>
    Public Sub New(ByVal t As TWS)
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent
        mTWS = t

    End Sub

    ''' <summary>
    ''' F1 opens the same help topic as the help button, named by the form's Tag. Tag must not be
    ''' Nothing, or ToString throws.
    ''' </summary>
    Private Sub frm_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        'tratto l'help
        If e.KeyCode = Keys.F1 Then Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString, Nothing)
    End Sub

#End Region
    '#################################################################################################################
    '#### variabili
    Private WithEvents ftp As ClientFTP
    ''' <summary>
    ''' Status window shown during every remote command. Its Cancel event sets mCancel and cancels
    ''' the running FTP command.
    ''' </summary>
    Private WithEvents mStato As New Landador.Background.Stato

    Private mTWS As TWS
    ''' <summary>
    ''' Position, within the current selection (lvFTP.SelectedItems or
    ''' expBrowser.SelectedListItems), of the item being processed. With 3 selected, the click
    ''' handler does index 0, and completions advance it to 1, then 2, then 3, which ends the batch.
    ''' </summary>
    Private mFileIndex As Int32
    ''' <summary>
    ''' Selection size captured when a batch starts. Completion handlers compare mFileIndex against
    ''' it.
    ''' </summary>
    Private mFileCount As Int32
    ''' <summary>
    ''' Set by the status window's cancel. The completion handlers read it to stop a batch, and
    ''' ftp_CommandCompleted clears it after each command.
    ''' </summary>
    Private mCancel As Boolean = False
    ''' <summary>
    ''' True only during the remote edit cycle. RetrieveFileCompleted and StoreFileCompleted then
    ''' close the status window and clean up the temp file instead of continuing a batch.
    ''' </summary>
    Private mEdit As Boolean = False

    '#################################################################################################################
    '#### eventi form
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is shown and painted before the connection is set up, so it is visible while
        ' the first listing runs.
        Icon = Res.CommonRes.IconZNET
        Show()
        Application.DoEvents()

        With mTWS
            expBrowser.EnableViews(False)
            expBrowser.SelectFolder(.CartellaProgetto)

            ' The client is built with the form as owner, takes its host, port and credentials
            ' from the TWS, and uses passive mode.
            ftp = New ClientFTP(Me)
            ftp.RemoteHost = .IndirizzoTCP
            ftp.RemotePort = .PortFTP
            ftp.RemoteUser = .Sicurezza.User
            ftp.RemotePassword = .Sicurezza.Password
            ftp.PassiveMode = True
        End With

        ' The comparer must be installed here because lvFTP_ColumnClick casts ListViewItemSorter
        ' back to this type.
        lvFTP.ListViewItemSorter = New ListViewItemComparer

        resetFlag()

        ' An empty path lists the current remote folder. ftp_GetListCompleted fills lvFTP and
        ' closes the status window.
        ftp.BeginGetList(String.Empty)
        mStato.Show(TestiNs.TestiLoc.Common.LetturaFile, Landador.Background.WindowOptions.OnlyCancel)
    End Sub

    ''' <summary>
    ''' Resets flags and starts an FTP logout while showing the status window. The close itself is
    ''' not cancelled.
    ''' </summary>
    Private Sub frm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        resetFlag()
        ftp.BeginLogout()
        mStato.Show(TestiNs.TestiLoc.Common.LetturaFile, Landador.Background.WindowOptions.OnlyCancel)
    End Sub

    ''' <summary>
    ''' Uploads the first selected local item here. StoreFileCompleted uploads the rest by index.
    ''' </summary>
    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        mFileCount = expBrowser.SelectedListItems.Count
        If mFileCount > 0 Then
            mEdit = False
            resetFlag()
            mFileIndex = 0
            ftp.BeginUploadFile(expBrowser.SelectedListItems(0).CShItem.Path)
            mStato.Show(Landador.Testi.TestiComuni.AttenderePrego, Landador.Background.WindowOptions.OnlyCancel)
        End If
    End Sub

    ''' <summary>
    ''' Each file is saved under its remote name in the folder chosen in the browser's combo, joined
    ''' with a backslash. RetrieveFileCompleted downloads the remaining selected files the same way.
    ''' </summary>
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        If lvFTP.SelectedItems.Count > 0 Then
            mEdit = False
            resetFlag()
            mFileIndex = 0
            mFileCount = lvFTP.SelectedItems.Count
            Dim lvi As ListViewItem = lvFTP.SelectedItems(0)
            ftp.BeginDownloadFile(lvi.Text, expBrowser.SelectedComboItem.CShItem.Path & "\" & lvi.Text)
            mStato.Show(Landador.Testi.TestiComuni.AttenderePrego, Landador.Background.WindowOptions.OnlyCancel)
        End If
    End Sub

    ''' <summary>
    ''' Relists the current remote folder and also refreshes the local browser.
    ''' </summary>
    Private Sub btnAggiornaFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiornaFTP.Click
        resetFlag()
        ftp.BeginGetList(String.Empty)
        mStato.Show(TestiNs.TestiLoc.Common.LetturaFile, Landador.Background.WindowOptions.OnlyCancel)

        'rinfresco anche il browser sopra
        expBrowser.RefreshBrowser()
    End Sub

    ''' <summary>
    ''' Acts only on rows marked DIR. ChangeDirectoryCompleted then requests the listing of the new
    ''' folder.
    ''' </summary>
    Private Sub lvFTP_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFTP.DoubleClick
        If lvFTP.SelectedItems.Count > 0 Then
            resetFlag()
            If lvFTP.SelectedItems(0).SubItems(1).Text = DIR Then
                ftp.BeginChangeDirectory(lvFTP.SelectedItems(0).Text)
                mStato.Show(Landador.Testi.TestiComuni.AttenderePrego, Landador.Background.WindowOptions.OnlyCancel)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clicking the sorted column flips the direction. Clicking another column switches to it and
    ''' keeps the current direction, because the Colonna setter leaves mSorting alone.
    ''' </summary>
    Private Sub lvFTP_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvFTP.ColumnClick
        Dim lvis As ListViewItemComparer = lvFTP.ListViewItemSorter
        If lvis.Colonna = e.Column Then
            lvis.ToggleSorting()
        Else
            lvis.Colonna = e.Column
        End If
        lvFTP.Sort()
    End Sub

    Private Sub btnCreaCartellaFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreaCartellaFTP.Click
        ' InputBox returns an empty string when the user cancels, so a cancelled or blank entry
        ' does nothing.
        Dim cartella As String = InputBox(TestiNs.TestiLoc.Common.NuovaCartella, Res.CommonRes.ZNET_Name)
        If Not String.IsNullOrEmpty(cartella) Then
            resetFlag()
            ftp.BeginCreateDirectory(cartella)
            mStato.Show(Landador.Testi.TestiComuni.AttenderePrego, Landador.Background.WindowOptions.OnlyCancel)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected remote items one at a time after confirmation. elimina starts the first
    ''' one, and DeleteFileCompleted continues with the next.
    ''' </summary>
    Private Sub btnEliminaFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEliminaFTP.Click
        If lvFTP.SelectedItems.Count > 0 AndAlso MessageBox.Show(TestiNs.TestiLoc.Common.EliminaFile, Res.CommonRes.ZNET_Name, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            resetFlag()
            mFileIndex = 0
            mFileCount = lvFTP.SelectedItems.Count
            Dim lvi As ListViewItem = lvFTP.SelectedItems(0)
            elimina(lvi)
            mStato.Show(Landador.Testi.TestiComuni.AttenderePrego, Landador.Background.WindowOptions.OnlyCancel)
        End If
    End Sub

    ''' <summary>
    ''' Chooses directory removal or file deletion from the DIR marker in the row's second column.
    ''' </summary>
    Private Sub elimina(ByVal lvi As ListViewItem)
        If lvi.SubItems(1).Text = DIR Then
            ftp.BeginRemoveDirectory(lvi.Text)
        Else
            ftp.BeginDeleteFile(lvi.Text)
        End If
    End Sub

    ''' <summary>
    ''' Called before each remote operation so that errors or cancels from a previous one do not
    ''' affect it.
    ''' </summary>
    Private Sub resetFlag()
        mErrore = False
        mCancel = False
    End Sub

    Private mTempFile As String
    Private Sub btnModificaFTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModificaFTP.Click
        If lvFTP.SelectedItems.Count = 1 Then
            resetFlag()
            mEdit = True
            ' The temp copy takes the remote file's name inside the system temp folder. Any old
            ' copy is deleted first; if that fails, the error is logged and the edit stops.
            mTempFile = Path.GetTempPath & lvFTP.SelectedItems(0).Text
            Try
                If File.Exists(mTempFile) Then
                    File.Delete(mTempFile)
                End If
            Catch ex As Exception
                MainLog.WriteError(ex.Message)
                Exit Sub
            End Try

            resetFlag()
            ftp.BeginDownloadFile(lvFTP.SelectedItems(0).Text, mTempFile)
            mStato.Show(TestiNs.TestiLoc.Common.PrelevamentoFile, Landador.Background.WindowOptions.OnlyCancel)
            ' mErrore and mCancel are set by ftp_Failed and mStato_Cancel during the download. The
            ' editor opens only if neither is set.
            If Not mErrore AndAlso Not mCancel Then
                Dim fedit As New frmEditFile
                If fedit.ShowDialog(mTempFile) = Windows.Forms.DialogResult.OK Then
                    ' The edited temp file is uploaded under its own name. StoreFileCompleted,
                    ' with mEdit still True, deletes it afterwards.
                    ftp.BeginUploadFile(mTempFile)
                    mStato.Show(TestiNs.TestiLoc.Common.ScaricamentoFile, Landador.Background.WindowOptions.OnlyCancel)
                End If
            End If

        Else
            MessageBox.Show(TestiNs.TestiLoc.Common.Selezionare1File, Res.CommonRes.ZNET_Name, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected local items after confirmation. Network, removable, shared, SharePoint
    ''' and system items are skipped. A folder that still has files asks again and is deleted
    ''' recursively; an empty one is deleted directly. An exception stops the loop, is logged, and
    ''' skips the refresh.
    ''' </summary>
    Private Sub btnElimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElimina.Click
        Try
            If MessageBox.Show(TestiNs.TestiLoc.Common.EliminaFile, Res.CommonRes.ZNET_Name, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                Dim i As Landador.Controlli.ExpListItem
                For Each i In expBrowser.SelectedListItems
                    With i.CShItem

                        If .IsNetworkDrive OrElse .IsRemovable OrElse .IsShared OrElse .IsSharePoint OrElse .IsSystem Then

                            'non faccio nulla
                        ElseIf .IsFolder Then
                            If .GetFiles.Count > 0 Then
                                If MessageBox.Show(TestiNs.TestiLoc.Common.LaCartella & " " & .Path & TestiNs.TestiLoc.Common.NonEVuota, Res.CommonRes.ZNET_Name, _
                                                   MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                                    Directory.Delete(.Path, True)
                                End If
                            Else
                                Directory.Delete(.Path)
                            End If
                        Else
                            File.Delete(.Path)
                        End If

                    End With
                Next
                expBrowser.RefreshBrowser()
            End If
        Catch ex As Exception
            MainLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Close()
    End Sub

    Private Sub btnAggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiorna.Click
        expBrowser.RefreshBrowser()
    End Sub

    ''' <summary>
    ''' Opens the local editor on exactly one selected item; any other count shows a message
    ''' instead.
    ''' </summary>
    Private Sub btnModifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModifica.Click
        If expBrowser.SelectedListItems.Count = 1 Then
            Dim i As Landador.Controlli.ExpListItem = expBrowser.SelectedListItems(0)
            Try
                Dim f As New frmEditFile
                f.ShowDialog(i.CShItem.Path)
            Catch ex As Exception
                MainLog.WriteError(ex.Message)
            End Try
        Else
            MessageBox.Show(TestiNs.TestiLoc.Common.Selezionare1File, Res.CommonRes.ZNET_Name, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    '#################################################################################################################
    '#### eventi ftp
    Private Sub ftp_Cancelled(ByVal sender As Object, ByVal e As EventArgs) Handles ftp.Cancelled
        ' Closes the status window when the client reports a cancelled command.
        mStato.Close()
    End Sub

    ''' <summary>
    ''' Continues or ends the operation the last command belonged to. Every branch either starts the
    ''' next command, requests a listing that will close mStato, or closes it.
    ''' </summary>
    Private Sub ftp_CommandCompleted(ByVal sender As Object, ByVal e As CommandCompletedEventArgs) Handles ftp.CommandCompleted
        Select Case e.Command
            Case ComandiFTP.ChangeDirectoryCompleted
                ' The status window stays open; the listing requested here closes it.
                ftp.BeginGetList(String.Empty)
                mStato.Text = Landador.Testi.TestiComuni.AttenderePrego

            Case ComandiFTP.CreateDirectoryCompleted
                mStato.Close()

            Case ComandiFTP.DeleteFileCompleted
                ' With two rows selected, the first completion moves the index to 1 and deletes
                ' the second row. The next completion reaches 2 and refreshes the list.
                mFileIndex += 1
                If mFileIndex < mFileCount AndAlso Not mCancel Then
                    elimina(lvFTP.SelectedItems(mFileIndex))
                Else
                    ftp.BeginGetList(String.Empty)
                    mStato.Text = Landador.Testi.TestiComuni.AttenderePrego
                End If

            Case ComandiFTP.DownloadFileDataIn
                mFileIndex += 1
                If mFileIndex < mFileCount AndAlso Not mCancel Then
                    elimina(lvFTP.SelectedItems(mFileIndex))
                Else
                    ftp.BeginGetList(String.Empty)
                    mStato.Text = Landador.Testi.TestiComuni.AttenderePrego
                End If

            Case ComandiFTP.DownloadFileDataOut
                mFileIndex += 1
                If mFileIndex < mFileCount AndAlso Not mCancel Then
                    elimina(lvFTP.SelectedItems(mFileIndex))
                Else
                    ftp.BeginGetList(String.Empty)
                    mStato.Text = Landador.Testi.TestiComuni.AttenderePrego
                End If

            Case ComandiFTP.GetListCompleted
                'non faccio nulla

            Case ComandiFTP.RetrieveFileCompleted
                ' In edit mode it only closes the window, so btnModificaFTP can open the editor.
                ' In batch mode it refreshes the local view and downloads the next selected row.
                If mEdit Then
                    mStato.Close()
                    mErrore = False
                Else
                    expBrowser.RefreshBrowser()
                    mFileIndex += 1
                    If mFileIndex < mFileCount AndAlso Not mCancel Then
                        Dim lvi As ListViewItem = lvFTP.SelectedItems(mFileIndex)
                        ftp.BeginDownloadFile(lvi.Text, expBrowser.SelectedComboItem.CShItem.Path & "\" & lvi.Text)
                    Else
                        mStato.Close()
                    End If
                End If

            Case ComandiFTP.StoreFileCompleted
                ' Ends the edit cycle and removes the temp file. Any failure to delete it is
                ' ignored.
                If mEdit Then
                    mEdit = False
                    mStato.Close()
                    Try
                        If File.Exists(mTempFile) Then
                            File.Delete(mTempFile)
                        End If
                    Catch ex As Exception
                        'non faccio niente
                    End Try
                Else
                    ' Uploads the next selected local item. After the last one, or on cancel, it
                    ' relists the remote folder.
                    mFileIndex += 1
                    If mFileIndex < mFileCount AndAlso Not mCancel Then
                        ftp.BeginUploadFile(expBrowser.SelectedListItems(mFileIndex).CShItem.Path)
                    Else
                        ftp.BeginGetList(String.Empty)
                        mStato.Text = Landador.Testi.TestiComuni.AttenderePrego
                    End If
                End If

        End Select
        ' Cleared after every completed command, after the case above has read it.
        mCancel = False
    End Sub

    Private Sub ftp_Completed(ByVal sender As Object, ByVal e As EventArgs) Handles ftp.Completed
        'non faccio nulla
    End Sub

    Private Sub ftp_CurrentDirectoryCompleted(ByVal sender As Object, ByVal e As MsgEventArgs) Handles ftp.CurrentDirectoryCompleted
        'non faccio nulla
    End Sub

    Private Sub ftp_Error(ByVal sender As Object, ByVal e As MsgEventArgs) Handles ftp.Error
        ' Errors reported by the client are only logged; the status window stays open.
        MainLog.WriteError(e.Message)
    End Sub

    Private Sub ftp_Failed(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs) Handles ftp.Failed
        ' A failed command marks the error, closes the status window and logs the exception.
        mErrore = True
        mStato.Close()
        MainLog.WriteError(e.Exception.Message)
    End Sub

    Private Sub ftp_GetFileSizeCompleted(ByVal sender As Object, ByVal e As GetFileSizeCompletedEventArgs) Handles ftp.GetFileSizeCompleted
        'non faccio nulla
    End Sub

    ''' <summary>
    ''' Rebuilds lvFTP from the listing. Directories get image 1 and DIR in the second column, files
    ''' get image 0 and their size text. Each row also shows its time in the current culture's short
    ''' format ("g"). The FileInfoFTP is kept in Tag for the comparer. A failure is logged and sets
    ''' mErrore.
    ''' </summary>
    Private Sub ftp_GetListCompleted(ByVal sender As Object, ByVal e As GetListCompletedEventArgs) Handles ftp.GetListCompleted
        Try
            mStato.Close()
            Dim fis() As FileInfoFTP = e.FileInfo
            lvFTP.Items.Clear()
            lvFTP.SuspendLayout()
            For Each fi As FileInfoFTP In fis
                With fi
                    Dim lvi As ListViewItem
                    If .IsDirectory Then
                        lvi = New ListViewItem(.Name, 1)
                        lvi.SubItems.Add(DIR)
                        lvi.SubItems.Add(.LastWriteTime.ToString("g", Threading.Thread.CurrentThread.CurrentCulture))
                    Else
                        lvi = New ListViewItem(.Name, 0)
                        lvi.SubItems.Add(.SizeToString)
                        lvi.SubItems.Add(.LastWriteTime.ToString("g", Threading.Thread.CurrentThread.CurrentCulture))
                    End If
                    lvi.Tag = fi
                    lvFTP.Items.Add(lvi)
                End With
            Next
            lvFTP.ResumeLayout()
        Catch ex As Exception
            MainLog.WriteError(ex.Message)
            mErrore = True
        End Try
    End Sub

    Private Sub ftp_Log(ByVal sender As Object, ByVal e As MsgEventArgs) Handles ftp.Log
        'non faccio nulla
    End Sub

    Private Sub ftp_Percent(ByVal sender As Object, ByVal e As PercentEventArgs) Handles ftp.Percent
        'non faccio nulla
    End Sub

    Private Sub ftp_Progress(ByVal sender As Object, ByVal e As MsgEventArgs) Handles ftp.Progress
        ' Progress messages from the client replace the status window's text.
        mStato.Text = e.Message
    End Sub

    Private Sub ftp_Started(ByVal sender As Object, ByVal e As EventArgs) Handles ftp.Started
        'non faccio nulla
    End Sub

    Private Sub mStato_Cancel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mStato.Cancel
        ' mCancel is set before the client is cancelled so that the next completion event does not
        ' continue a batch.
        mCancel = True
        ftp.Cancel()
    End Sub

#Region " Classe per ordinare "
    ''' <summary>
    ''' Sorts lvFTP rows by the FileInfoFTP in each row's Tag, by name, size or last write time, in
    ''' the direction kept in mSorting.
    ''' </summary>
    Private Class ListViewItemComparer
        Implements IComparer

        Private Enum tipoColonna
            Name = 0
            Size = 1
            LastWriteTime = 2
        End Enum

        Private mColonna As tipoColonna
        Private mSorting As SortOrder = SortOrder.Ascending

        Public Sub New()
            mColonna = tipoColonna.Name
        End Sub

        ''' <summary>
        ''' Values outside 0 to 2 fall back to the name column; for example, 5 gives Name.
        ''' </summary>
        Public Sub New(ByVal colonna As Int32)
            Dim c As Int32 = 0
            If colonna >= 0 AndAlso colonna <= 2 Then c = 0 Else c = 1
            Select Case c
                Case 0
                    mColonna = CType(colonna, tipoColonna)
                Case Else
                    mColonna = tipoColonna.Name
            End Select
        End Sub

        Public ReadOnly Property Sorting() As SortOrder
            Get
                Return mSorting
            End Get
        End Property

        ''' <summary>
        ''' Returns the column as its number (0 name, 1 size, 2 time). Setting it clamps the same
        ''' way as the constructor.
        ''' </summary>
        Public Property Colonna() As Int32
            Get
                Return mColonna
            End Get
            Set(ByVal Value As Int32)
                Dim c As Int32 = 0
                If Value >= 0 AndAlso Value <= 2 Then c = 0 Else c = 1
                Select Case c
                    Case 0
                        mColonna = CType(Value, tipoColonna)
                    Case Else
                        mColonna = tipoColonna.Name
                End Select
            End Set
        End Property

        ''' <summary>
        ''' Both items must carry a FileInfoFTP in Tag. Size compares the numeric Size rather than
        ''' the displayed text, and names use an invariant-culture comparison.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Int32 Implements IComparer.Compare
            Dim r As Int32 = 0
            Dim lvx As ListViewItem = x
            Dim lvy As ListViewItem = y
            Dim fix As FileInfoFTP = lvx.Tag
            Dim fiy As FileInfoFTP = lvy.Tag
            ' A pair of a directory and a file returns before the sort direction is applied, so
            ' directories stay ahead of files in both ascending and descending order.
            If fix.IsDirectory = fiy.IsDirectory Then
                Select Case mColonna
                    Case tipoColonna.Name
                        r = String.Compare(fix.Name, fiy.Name, StringComparison.InvariantCulture)

                    Case tipoColonna.LastWriteTime
                        r = DateTime.Compare(fix.LastWriteTime, fiy.LastWriteTime)

                    Case tipoColonna.Size
                        If fix.Size < fiy.Size Then
                            r = -1
                        ElseIf fix.Size > fiy.Size Then
                            r = 1
                        Else
                            r = 0
                        End If
                End Select
            Else
                If fix.IsDirectory Then
                    Return -1
                Else
                    Return 1
                End If
            End If

            ' Descending order turns -1 into 1 and 1 into -1.
            If mSorting = SortOrder.Ascending Then
                Return r
            Else
                If r = -1 Then
                    Return 1
                ElseIf r = 1 Then
                    Return -1
                Else
                    Return 0
                End If
            End If
        End Function

        ''' <summary>
        ''' Switches between ascending and descending; lvFTP_ColumnClick calls it when the same
        ''' column is clicked again.
        ''' </summary>
        Public Sub ToggleSorting()
            If mSorting = SortOrder.Ascending Then
                mSorting = SortOrder.Descending
            Else
                mSorting = SortOrder.Ascending
            End If
        End Sub

    End Class

#End Region

End Class

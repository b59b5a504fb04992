' Provides a window for moving files between a local folder browser (expBrowser) and a remote
' device reached by FTP or SFTP, with the protocol taken from the TWS connection settings. Each
' remote action starts an asynchronous Begin… call and then shows the status window mStato. The
' client's completion events later close or retitle that window, step through a multi-item
' selection using mFileIndex and mFileCount, and reload the remote list. The flags mErrore and
' mCancel are cleared by resetFlag before operations, and mEdit marks the download, edit and
' upload round trip through a temp file. The nested comparer sorts the remote list with folders
' first.
Imports ZNET.Controlli
Imports ZNET.SFTP
Imports Landador.Background
Imports Landador.Controlli
Imports Landador.Extensions
Imports Landador.FTP
Imports Landador.Testi


Namespace Finestre
Public Class frmDownloadAvanzato
#Region " @Const "
	''' <summary>
	''' DIR and LNK are the markers written into the second column of the remote list. Later code
	''' tests SubItems(1) against DIR to tell folders apart from files and links.
	''' </summary>
	Private Const DIR As String = "DIR"
	Private Const LNK As String = "LNK"
	''' <summary>
	''' Name of the synthetic parent row that only the FTP list adds; double-clicking it goes up one
	''' level.
	''' </summary>
	Private Const PARENT_FOLDER As String = ".."
#End Region
#Region " @Variables "
	''' <summary>
	''' Connection settings used in Load to choose the protocol, root folder, address, credentials
	''' and port.
	''' </summary>
	Private mTWS As TWS
	''' <summary>
	''' Set by the Failed handlers and by list-building errors. The remote edit path reads it after
	''' the download's status window closes, to decide whether to open the editor.
	''' </summary>
	Private mErrore As Boolean
	''' <summary>
	''' Cursor through a multi-item selection. The button starts item 0, and each completion raises
	''' the index and starts the next item while it is below mFileCount. For example, with 3 items
	''' selected, completions move it to 1 and 2, and the third completion makes it 3, which ends
	''' the chain.
	''' </summary>
	Private mFileIndex As Integer
	Private mFileCount As Integer
	''' <summary>
	''' Set when the user cancels the status window. It stops a chain at its next step and is
	''' cleared at the end of every CommandCompleted handler and by resetFlag.
	''' </summary>
	Private mCancel As Boolean = False
	''' <summary>
	''' True only during the remote edit round trip. It makes the DownloadFile and UploadFile
	''' completions close the status window instead of chaining to the next selected item.
	''' </summary>
	Private mEdit As Boolean = False
	''' <summary>
	''' Local copy of the remote file being edited: the temp folder plus the remote name. It is
	''' deleted before the download and again after the upload completes.
	''' </summary>
	Private mTempFile As String
	Private mFileInfo As FileInfoFTP
	Private mFileSftp As Renci.SshNet.Sftp.SftpFile
	''' <summary>
	''' Fixed in Load. Every operation and the comparer branch on it to use either mClientFtp or
	''' mClientSftp; the other client stays Nothing.
	''' </summary>
	Private mIsFtp As Boolean
#End Region
#Region " Implementation "
#Region " Costructor "
	''' <summary>
	''' Only stores the connection. The clients are built in Load, so no remote call is possible
	''' before the form loads.
	''' </summary>
	Sub New(ByVal t As TWS)
		Me.InitializeComponent()
		mTWS = t
	End Sub
#End Region
#Region " Private "
	''' <summary>
	''' F1 opens the same help topic as the help button, keyed by the form's Tag.
	''' </summary>
	Private Sub frm_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
		If e.KeyCode = Keys.F1 Then ZNET.Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString(), Nothing)
	End Sub
	Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click
		ZNET.Config.HTMLHelp.VisualizzaTopic(Me.Tag.ToString(), Nothing)
	End Sub
	'SFTP
	Private WithEvents mClientSftp As ClientSFTP
	'FTP
	Private WithEvents mClientFtp As ClientFTP
	''' <summary>
	''' Status window shown with BlockGUI after each Begin call. Its Cancel event feeds
	''' mStato_Cancel.
	''' </summary>
	Private WithEvents mStato As New Stato
#Region " Load "
	''' <summary>
	''' The form is shown and messages are pumped before connecting so the window is visible while
	''' the client is created. The local browser opens on the project folder.
	''' </summary>
	Private Sub frmLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		Me.Icon = Res.CommonRes.IconZNET
		Me.Show()
		Application.DoEvents()

		With mTWS
			expBrowser.EnableViews(False)
			expBrowser.SelectFolder(.CartellaProgetto)

			Dim _ftp As Boolean = (.ConnFtpProtocol = TWS.FtpProtocol.FTP)
			mIsFtp = _ftp

			If _ftp Then
				' FTP root: empty by default, "/log" for the TWS4 family, and "/data" when that
				' family device is RT or has CyberSec. SFTP always uses "/log", or "/data" for RT
				' or CyberSec, with no family check.
				Dim _ftpRootFolder As String = String.Empty
				If .IsTWS4_Family Then
					_ftpRootFolder = "/log"
					If (.IsRT OrElse .HasCyberSec) Then
						_ftpRootFolder = "/data"
					End If
				End If
				mClientFtp = New ClientFTP(Me, .ConnIndirizzoTCP, _ftpRootFolder, .ConnUser, .ConnPassword, .ConnFtpPort)
				mClientFtp.PassiveMode = True
			Else
				Dim _sftpRootFolder As String = "/log"
				If .IsRT OrElse .HasCyberSec Then
					_sftpRootFolder = "/data"
				End If
				mClientSftp = New ClientSFTP(Me, .ConnIndirizzoTCP, _sftpRootFolder, .ConnUser, .ConnPassword, .ConnFtpPort)
			End If

		End With
		' Must be set before any list arrives, because Compare casts each item's Tag to
		' FileInfoFTP or SftpFile according to this flag.
		lvFTP.ListViewItemSorter = New ListViewItemComparer(mIsFtp)
		Me.resetFlag()
		If mIsFtp Then
			mClientFtp.BeginGetList(String.Empty)
		Else
			mClientSftp.BeginGetList()
		End If
		' The status window opened here is closed by GetListCompleted, or by Failed if the listing
		' fails.
		mStato.Show(TestiNs.TestiLoc.Common.LetturaFile, WindowOptions.BlockGUI)
	End Sub
	''' <summary>
	''' Starts an asynchronous logout and shows the status window while it runs. The close itself is
	''' not cancelled.
	''' </summary>
	Private Sub frm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		Me.resetFlag()
		If mIsFtp Then
			mClientFtp.BeginLogout()
		Else
			mClientSftp.BeginLogout()
		End If
		mStato.Show(TestiNs.TestiLoc.Common.LetturaFile, WindowOptions.BlockGUI)
	End Sub
#End Region
#Region " Upload "
	''' <summary>
	''' Uploads the local selection one file at a time. Item 0 starts here, the UploadFile
	''' completion starts each following item, and after the last one the remote list is reloaded.
	''' </summary>
	Private Sub btnUpload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUpload.Click
		mFileCount = expBrowser.SelectedListItems.Count

		If mFileCount > 0 Then
			mEdit = False
			Me.resetFlag()
			mFileIndex = 0
			If mIsFtp Then
				mClientFtp.BeginUploadFile(expBrowser.SelectedListItems.Item(0).CShItem.Path)
			Else
				mClientSftp.BeginUploadFile(expBrowser.SelectedListItems.Item(0).CShItem.Path)
			End If

			mStato.Show(TestiComuni.AttenderePrego, WindowOptions.BlockGUI)
		End If
	End Sub
#End Region
#Region " Download "
	''' <summary>
	''' Downloads the remote selection into the folder selected in the browser combo. The local path
	''' is that folder, a backslash and the remote name, for example C:\Dati plus a.log gives
	''' C:\Dati\a.log. Later items are chained by the DownloadFile completion.
	''' </summary>
	Private Sub btnDownload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDownload.Click
		If lvFTP.SelectedItems.Count > 0 Then


			mEdit = False
			mFileIndex = 0
			mFileCount = lvFTP.SelectedItems.Count
			Dim lvi As ListViewItem


			lvi = lvFTP.SelectedItems(0)

			If mIsFtp Then
				Me.resetFlag()
				mClientFtp.BeginDownloadFile(lvi.Text, expBrowser.SelectedComboItem.CShItem.Path + "\" + lvi.Text)
			Else
				mClientSftp.BeginDownloadFile(lvi.Text, expBrowser.SelectedComboItem.CShItem.Path + "\" + lvi.Text)
			End If
			mStato.Show(TestiComuni.AttenderePrego, WindowOptions.BlockGUI)
		End If
	End Sub
#End Region
#Region " Aggiorna Lista FTP "
	''' <summary>
	''' Reloads the remote listing and also refreshes the local browser.
	''' </summary>
	Private Sub btnAggiornaFTP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAggiornaFTP.Click
		If mIsFtp Then
			Me.resetFlag()
			mClientFtp.BeginGetList(String.Empty)
		Else
			mClientSftp.BeginGetList()
		End If

		mStato.Show(TestiNs.TestiLoc.Common.LetturaFile, WindowOptions.BlockGUI)

		expBrowser.RefreshBrowser()
	End Sub
#End Region
#Region " Apri Cartella FTP "
	''' <summary>
	''' Navigates into folders. In FTP mode the ".." row goes to the parent directory. In both modes
	''' only rows marked DIR change directory; files and links are ignored. The directory-change
	''' completion then requests a new list.
	''' </summary>
	Private Sub lvFTP_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFTP.DoubleClick
		If lvFTP.SelectedItems.Count > 0 Then
			Me.resetFlag()
			If mIsFtp Then
				If lvFTP.SelectedItems(0).Text = PARENT_FOLDER Then
					mClientFtp.BeginParentDirectory()
					mStato.Show(TestiComuni.AttenderePrego, WindowOptions.BlockGUI)
					Return
				End If
				If lvFTP.SelectedItems(0).SubItems(1).Text = DIR Then
					mClientFtp.BeginChangeDirectory(lvFTP.SelectedItems(0).Text)
					mStato.Show(TestiComuni.AttenderePrego, WindowOptions.BlockGUI)
				End If
			Else
				If lvFTP.SelectedItems(0).SubItems(1).Text = DIR Then
					mClientSftp.BeginChangeDirectory(lvFTP.SelectedItems(0).Text)
					mStato.Show(TestiComuni.AttenderePrego, WindowOptions.BlockGUI)
				End If
			End If
		End If
	End Sub
#End Region
#Region " ListView Sort "
	''' <summary>
	''' Orders remote rows with folders always before files. Folders are always compared by name in
	''' ascending order, because that branch returns before the direction is applied. Files are
	''' compared on the chosen column, and the result is inverted for descending order.
	''' </summary>
	Private Class ListViewItemComparer
		Implements IComparer
		Private Enum tipoColonna
			Name
			Size
			LastWriteTime
		End Enum
		''' <summary>
		''' Column index 0 is Name, 1 is Size and 2 is LastWriteTime, matching the list's columns.
		''' Any index outside 0 to 2 falls back to Name.
		''' </summary>
		Private mColonna As tipoColonna
		Private mSorting As SortOrder = System.Windows.Forms.SortOrder.Ascending
		Private mIsFtp As Boolean = True
		Public Sub New(ByVal isFtp As Boolean)
			Me.New(isFtp, 0)
		End Sub
		Public Sub New(ByVal isFtp As Boolean, ByVal colonna As Integer)
			mIsFtp = isFtp
			If colonna < 0 OrElse colonna > 2 Then
				mColonna = tipoColonna.Name
			Else
				mColonna = CType(colonna, tipoColonna)
			End If
		End Sub
		Public ReadOnly Property Sorting() As SortOrder
			Get
				Return mSorting
			End Get
		End Property
		Public Property Colonna() As Integer
			Get
				Return mColonna
			End Get
			Set(ByVal value As Integer)
				If value < 0 OrElse value > 2 Then
					mColonna = tipoColonna.Name
				Else
					mColonna = CType(value, tipoColonna)
				End If
			End Set
		End Property
		''' <summary>
		''' Item Tags must hold FileInfoFTP in FTP mode or SftpFile in SFTP mode; they are set by
		''' the matching GetListCompleted handler. For example, sorting descending by size still
		''' lists folders A and B first, then files of 10 and 5 bytes.
		''' </summary>
		Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
			If mIsFtp Then
				Dim cret As Integer = 0
				Dim lvix As ListViewItem = CType(x, ListViewItem)
				Dim lviy As ListViewItem = CType(y, ListViewItem)
				Dim fix As FileInfoFTP = CType(lvix.Tag, FileInfoFTP)
				Dim fiy As FileInfoFTP = CType(lviy.Tag, FileInfoFTP)
				If Not fix.IsDirectory AndAlso Not fiy.IsDirectory Then
					Select Case mColonna
						Case tipoColonna.Name
							' Culture-aware, case-sensitive comparison with the invariant culture,
							' not an ordinal one.
							cret = String.Compare(fix.Name, fiy.Name, StringComparison.InvariantCulture)
						Case tipoColonna.LastWriteTime
							cret = DateTime.Compare(fix.LastWriteTime, fiy.LastWriteTime)
						Case tipoColonna.Size
							If fix.Size < fiy.Size Then
								cret = -1
							ElseIf fix.Size > fiy.Size Then
								cret = 1
							Else
								cret = 0
							End If
					End Select
				ElseIf fix.IsDirectory AndAlso fiy.IsDirectory Then
					Return String.Compare(fix.Name, fiy.Name, StringComparison.InvariantCulture)
				ElseIf fix.IsDirectory Then
					Return -1
				Else
					Return 1
				End If

				' Descending order maps -1 to 1 and 1 to -1; any other value yields 0.
				If mSorting = SortOrder.Ascending Then
					Return cret
				Else
					If cret = -1 Then
						Return 1
					ElseIf cret = 1 Then
						Return -1
					Else
						Return 0
					End If
				End If
			Else
				Dim cret As Integer = 0
				Dim lvix As ListViewItem = DirectCast(x, ListViewItem)
				Dim lviy As ListViewItem = DirectCast(y, ListViewItem)
				' SFTP branch: same rules, with the size read from Attributes.Size.
				Dim fix As Renci.SshNet.Sftp.SftpFile = DirectCast(lvix.Tag, Renci.SshNet.Sftp.SftpFile)
				Dim fiy As Renci.SshNet.Sftp.SftpFile = DirectCast(lviy.Tag, Renci.SshNet.Sftp.SftpFile)
				If Not fix.IsDirectory AndAlso Not fiy.IsDirectory Then
					Select Case mColonna
						Case tipoColonna.Name
							cret = String.Compare(fix.Name, fiy.Name, StringComparison.InvariantCulture)
						Case tipoColonna.LastWriteTime
							cret = DateTime.Compare(fix.LastWriteTime, fiy.LastWriteTime)
						Case tipoColonna.Size
							If fix.Attributes.Size < fiy.Attributes.Size Then
								cret = -1
							ElseIf fix.Attributes.Size > fiy.Attributes.Size Then
								cret = 1
							Else
								cret = 0
							End If
					End Select
				ElseIf fix.IsDirectory AndAlso fiy.IsDirectory Then
					Return String.Compare(fix.Name, fiy.Name, StringComparison.InvariantCulture)
				ElseIf fix.IsDirectory Then
					Return -1
				Else
					Return 1
				End If

				If mSorting = SortOrder.Ascending Then
					Return cret
				Else
					If cret = -1 Then
						Return 1
					ElseIf cret = 1 Then
						Return -1
					Else
						Return 0
					End If
				End If
			End If
		End Function
		Public Sub ToggleSorting()
			If mSorting = SortOrder.Ascending Then
				mSorting = SortOrder.Descending
			Else
				mSorting = SortOrder.Ascending
			End If
		End Sub

	End Class
	''' <summary>
	''' Clicking the current sort column flips the direction. Clicking another column changes the
	''' key but keeps the current direction: after Name descending, clicking the date column sorts
	''' by date descending.
	''' </summary>
	Private Sub lvFTP_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles lvFTP.ColumnClick
		Dim comparer As ListViewItemComparer = DirectCast(lvFTP.ListViewItemSorter, ListViewItemComparer)

		If comparer.Colonna = e.Column Then
			comparer.ToggleSorting()
		Else
			comparer.Colonna = e.Column
		End If

		lvFTP.Sort()
	End Sub
#End Region
#Region " Crea Cartella FTP "
	''' <summary>
	''' A blank or whitespace-only name, including the empty string InputBox returns on cancel, does
	''' nothing. The create completion reloads the list.
	''' </summary>
	Private Sub btnCreaCartellaFTP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCreaCartellaFTP.Click
		Dim cartella As String = InputBox(TestiNs.TestiLoc.Common.NuovaCartella, Res.CommonRes.ZNET_Name)
		If cartella.IsNotEmptyOrWhiteSpace() Then
			If mIsFtp Then
				Me.resetFlag()
				mClientFtp.BeginCreateDirectory(cartella)
			Else
				mClientSftp.BeginCreateDirectory(cartella)
			End If
			mStato.Show(TestiComuni.AttenderePrego, WindowOptions.BlockGUI)
		End If
	End Sub
#End Region
#Region " Elimina Files FTP  "
	''' <summary>
	''' After confirmation, deletes item 0 here. The RemoveDirectory and DeleteFile completions
	''' delete the remaining selected items one by one, then reload the list.
	''' </summary>
	Private Sub btnEliminaFTP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEliminaFTP.Click
		If lvFTP.SelectedItems.Count > 0 Then
			If MessageBox.Show(TestiNs.TestiLoc.Common.EliminaFile, Res.CommonRes.ZNET_Name, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
				Me.resetFlag()
				mFileIndex = 0
				mFileCount = lvFTP.SelectedItems.Count
				Dim lvi As ListViewItem = lvFTP.SelectedItems.Item(0)
				elimina(lvi)
				mStato.Show(TestiComuni.AttenderePrego, WindowOptions.BlockGUI)
			End If
		End If
	End Sub
	''' <summary>
	''' Chooses between directory removal and file deletion from the DIR marker, so LNK rows are
	''' deleted as files.
	''' </summary>
	Private Sub elimina(ByVal lvi As ListViewItem)
		Dim isDir As Boolean = (lvi.SubItems(1).Text = DIR)
		If mIsFtp Then
			If isDir Then
				mClientFtp.BeginRemoveDirectory(lvi.Text)
			Else
				mClientFtp.BeginDeleteFile(lvi.Text)
			End If
		Else
			If isDir Then
				mClientSftp.BeginRemoveDirectory(lvi.Text)
			Else
				mClientSftp.BeginDeleteFile(lvi.Text)
			End If
		End If
	End Sub
#End Region
#Region " Modifica File FTP "
	''' <summary>
	''' Clears the error and cancel flags before a new operation so earlier outcomes do not leak
	''' into it.
	''' </summary>
	Private Sub resetFlag()
		mErrore = False
		mCancel = False
	End Sub
	''' <summary>
	''' Remote edit: downloads one file to the temp path, opens it in frmEditFile and uploads it
	''' back on OK. In FTP mode any non-directory entry qualifies; in SFTP mode only regular files
	''' do. If an old temp copy cannot be deleted, the error is logged and nothing is downloaded.
	''' </summary>
	Private Sub btnModificaFTP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnModificaFTP.Click
		If lvFTP.SelectedItems.Count = 1 Then
			Me.resetFlag()
			mEdit = True

			If mIsFtp Then
				mFileInfo = CType(lvFTP.SelectedItems.Item(0).Tag, FileInfoFTP)

				If Not mFileInfo.IsDirectory Then
					mTempFile = IO.Path.GetTempPath + mFileInfo.Name
					Try
						If IO.File.Exists(mTempFile) Then
							IO.File.Delete(mTempFile)
						End If
					Catch ex As Exception
						MainLog.WriteError(ex.Message)
						Return
					End Try

					Me.resetFlag()

					' For a link the link target is downloaded, but the temp file keeps the link's
					' own name.
					If mFileInfo.IsLink Then
						mClientFtp.BeginDownloadFile(mFileInfo.Link, mTempFile)
					Else
						mClientFtp.BeginDownloadFile(mFileInfo.Name, mTempFile)
					End If

					mStato.Show(TestiNs.TestiLoc.Common.PrelevamentoFile, WindowOptions.BlockGUI)

					' Reached only after the status window returns. The DownloadFile completion in
					' edit mode closes it without error, while Failed sets mErrore, so a failed or
					' cancelled download skips the editor.
					If Not mErrore AndAlso Not mCancel Then
						Dim f As New frmEditFile
						If f.ShowDialog(mTempFile) = DialogResult.OK Then
							mClientFtp.BeginUploadFile(mTempFile)
							mStato.Show(TestiNs.TestiLoc.Common.ScaricamentoFile, WindowOptions.BlockGUI)
						End If
					End If
				End If
			Else
				mFileSftp = CType(lvFTP.SelectedItems.Item(0).Tag, Renci.SshNet.Sftp.SftpFile)

				' IsRegularFile excludes directories and symbolic links, which the FTP branch
				' treats differently.
				If mFileSftp.IsRegularFile Then
					mTempFile = IO.Path.GetTempPath + mFileSftp.Name
					Try
						If IO.File.Exists(mTempFile) Then
							IO.File.Delete(mTempFile)
						End If
					Catch ex As Exception
						MainLog.WriteError(ex.Message)
						Return
					End Try
					Me.resetFlag()
					mClientSftp.BeginDownloadFile(mFileSftp.Name, mTempFile)

					mStato.Show(TestiNs.TestiLoc.Common.PrelevamentoFile, WindowOptions.BlockGUI)

					If Not mErrore AndAlso Not mCancel Then
						Dim f As New frmEditFile
						If f.ShowDialog(mTempFile) = DialogResult.OK Then
							mClientSftp.BeginUploadFile(mTempFile)
							mStato.Show(TestiNs.TestiLoc.Common.ScaricamentoFile, WindowOptions.BlockGUI)
						End If
					End If

				End If
			End If
		Else
			' Editing needs exactly one selected item; zero or several show a message instead.
			MessageBox.Show(TestiNs.TestiLoc.Common.Selezionare1File, Res.CommonRes.ZNET_Name, MessageBoxButtons.OK, MessageBoxIcon.Information)
		End If
	End Sub
#End Region
#Region " Elimina Files  "
	''' <summary>
	''' Deletes local items after confirmation. Network, removable, shared, SharePoint and system
	''' items are skipped silently. A folder that contains files asks again and is deleted
	''' recursively; otherwise it is deleted non-recursively. Any exception is logged and ends the
	''' loop, so the remaining items are left and the browser is not refreshed.
	''' </summary>
	Private Sub btnElimina_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnElimina.Click
		Try
			If MessageBox.Show(TestiNs.TestiLoc.Common.EliminaFile, Res.CommonRes.ZNET_Name, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
				For Each li As ExpListItem In expBrowser.SelectedListItems
					Dim c As CShItem = li.CShItem
					If c.IsNetworkDrive OrElse c.IsRemovable OrElse c.IsShared OrElse c.IsSharePoint OrElse c.IsSystem Then Continue For
					If c.IsFolder Then
						If c.GetFiles.Count > 0 Then
							If MessageBox.Show(TestiNs.TestiLoc.Common.LaCartella + " " + c.Path + TestiNs.TestiLoc.Common.NonEVuota, Res.CommonRes.ZNET_Name, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
								IO.Directory.Delete(c.Path, True)
							End If
						Else
							IO.Directory.Delete(c.Path)
						End If
					Else
						IO.File.Delete(c.Path)
					End If
				Next
				expBrowser.RefreshBrowser()
			End If
		Catch ex As Exception
			MainLog.WriteError(ex.Message)
		End Try
	End Sub
#End Region
#Region " Chiudi "
	Private Sub btnChiudi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChiudi.Click
		Me.Close()
	End Sub
#End Region
#Region " Aggiorna Lista "
	Private Sub btnAggiorna_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAggiorna.Click
		expBrowser.RefreshBrowser()
	End Sub
#End Region
#Region " Apri File "
	''' <summary>
	''' Opens a single local file in frmEditFile, with no upload afterwards.
	''' </summary>
	Private Sub btnModifica_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnModifica.Click
		If expBrowser.SelectedListItems.Count = 1 Then
			Dim e1 As ExpListItem = expBrowser.SelectedListItems(0)
			Try
				Dim f As New frmEditFile
				f.ShowDialog(e1.CShItem.Path)
			Catch ex As Exception
				MainLog.WriteError(ex.Message)
			End Try
		Else
			MessageBox.Show(TestiNs.TestiLoc.Common.Selezionare1File, Res.CommonRes.ZNET_Name, MessageBoxButtons.OK, MessageBoxIcon.Information)
		End If
	End Sub
#End Region
#Region " FTP Handlers "
#Region " Cancelled "
	''' <summary>
	''' A cancelled operation closes the status window; mCancel stays set until resetFlag or the
	''' next completion clears it.
	''' </summary>
	Private Sub ftp_Cancelled(ByVal sender As Object, ByVal e As EventArgs) Handles mClientFtp.Cancelled
		mStato.Close()
	End Sub
#End Region
#Region " CommandCompleted "
	''' <summary>
	''' Drives the FTP operation chains. It chooses, per finished command, whether to close the
	''' status window, start the next selected item, or reload the list, in which case the window is
	''' retitled and left open for GetListCompleted to close.
	''' </summary>
	Private Sub ftp_CommandCompleted(ByVal sender As Object, ByVal e As Landador.FTP.CommandCompletedEventArgs) Handles mClientFtp.CommandCompleted
		Select Case e.Command
			Case ComandiFTP.Delete
				mStato.Close()
			Case ComandiFTP.CambiaCartella, ComandiFTP.CartellaParent
				mClientFtp.BeginGetList(String.Empty)
				mStato.Text = TestiComuni.AttenderePrego
			Case ComandiFTP.RemoveCartella
				mFileIndex += 1
				If mFileIndex < mFileCount AndAlso Not mCancel Then
					' Indexes lvFTP.SelectedItems again, so the selection must not change while a
					' delete chain runs; the list is only rebuilt after the chain ends.
					elimina(lvFTP.SelectedItems(mFileIndex))
				Else
					mClientFtp.BeginGetList(String.Empty)
					mStato.Text = TestiComuni.AttenderePrego
				End If
			Case ComandiFTP.DeleteFile
				mFileIndex += 1
				If mFileIndex < mFileCount AndAlso Not mCancel Then
					elimina(lvFTP.SelectedItems(mFileIndex))
				Else
					mClientFtp.BeginGetList(String.Empty)
					mStato.Text = TestiComuni.AttenderePrego
				End If
			Case ComandiFTP.CreateCartella
				mClientFtp.BeginGetList(String.Empty)
				mStato.Text = TestiComuni.AttenderePrego
			Case ComandiFTP.DownloadFile
				If mEdit Then
					' In edit mode, closing the window lets btnModificaFTP_Click continue past its
					' mStato.Show call and open the editor.
					mStato.Close()
					mErrore = False
				Else
					' The local browser is refreshed after every downloaded file, not once at the
					' end.
					expBrowser.RefreshBrowser()
					Dim lvi As ListViewItem
					mFileIndex += 1
					If mFileIndex < mFileCount AndAlso Not mCancel Then
						lvi = lvFTP.SelectedItems(mFileIndex)
						mClientFtp.BeginDownloadFile(lvi.Text, expBrowser.SelectedComboItem.CShItem.Path + "\" + lvi.Text)
					Else
						mStato.Close()
					End If
				End If
			Case ComandiFTP.UploadFile
				If mEdit Then
					' The edit round trip ends here: mEdit is cleared and the temp copy removed. A
					' failed deletion is ignored.
					mEdit = False
					mStato.Close()
					Try
						If IO.File.Exists(mTempFile) Then
							IO.File.Delete(mTempFile)
						End If
					Catch ex As Exception

					End Try
				Else
					mFileIndex += 1
					If mFileIndex < mFileCount AndAlso Not mCancel Then
						mClientFtp.BeginUploadFile(expBrowser.SelectedListItems(mFileIndex).CShItem.Path)
					Else
						mClientFtp.BeginGetList(String.Empty)
						mStato.Text = TestiComuni.AttenderePrego
					End If
				End If
		End Select

		' Clearing mCancel after every completion limits a cancel request to the chain that was
		' running.
		mCancel = False
	End Sub
#End Region
#Region " Completed "
	Private Sub ftp_Completed(ByVal sender As Object, ByVal e As EventArgs) Handles mClientFtp.Completed

	End Sub
#End Region
#Region " CurrentDirectoryCompleted "
	Private Sub ftp_CurrentDirectoryCompleted(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs) Handles mClientFtp.CurrentDirectoryCompleted
	End Sub
#End Region
#Region " Error "
	''' <summary>
	''' Only logs the message. The status window stays open and mErrore is not set.
	''' </summary>
	Private Sub ftp_Error(ByVal sender As Object, ByVal e As MsgEventArgs) Handles mClientFtp.Error
		MainLog.WriteError(e.Message)
	End Sub
#End Region
#Region " Failed "
	''' <summary>
	''' Marks the error for the edit path, closes the status window and logs the exception message.
	''' </summary>
	Private Sub ftp_Failed(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs) Handles mClientFtp.Failed
		mErrore = True
		mStato.Close()
		MainLog.WriteError(e.Exception.Message)
	End Sub
#End Region
#Region " GetFileSizeCompleted "
	Private Sub ftp_GetFileSizeCompleted(ByVal sender As Object, ByVal e As Landador.FTP.GetFileSizeCompletedEventArgs) Handles mClientFtp.GetFileSizeCompleted
	End Sub
#End Region
#Region " GetListCompleted "
	''' <summary>
	''' Rebuilds the remote list. A ".." row is added unless the remote path is "/". Rows use image
	''' 1 for folders, 5 for links and 0 for files, and their second column holds DIR, LNK or the
	''' formatted size. Each Tag keeps the FileInfoFTP used by the comparer and the edit path.
	''' Errors are logged and set mErrore.
	''' </summary>
	Private Sub ftp_GetListCompleted(ByVal sender As Object, ByVal e As Landador.FTP.GetListCompletedEventArgs) Handles mClientFtp.GetListCompleted
		Try
			mStato.Close()
			Dim files() As FileInfoFTP = e.FileInfo

			lvFTP.Items.Clear()
			lvFTP.SuspendLayout()
			Dim lvi As ListViewItem
			If mClientFtp.RemotePath <> "/" Then
				lvi = New ListViewItem(PARENT_FOLDER, 1)
				lvi.SubItems.Add(DIR)
				lvi.SubItems.Add(String.Empty)
				lvi.Tag = FileInfoFTP.GetParentFileInfo
				lvFTP.Items.Add(lvi)
			End If
			For Each fi As FileInfoFTP In files
				With fi

					If .IsDirectory Then
						lvi = New ListViewItem(.Name, 1)
						lvi.SubItems.Add(DIR)

						' "g" is the general short date and time pattern of the current thread's
						' culture.
						lvi.SubItems.Add(.LastWriteTime.ToString("g", Threading.Thread.CurrentThread.CurrentCulture))

					ElseIf .IsLink Then
						lvi = New ListViewItem(.Name, 5)
						lvi.SubItems.Add(LNK)
						lvi.SubItems.Add(.LastWriteTime.ToString("g", Threading.Thread.CurrentThread.CurrentCulture))
					Else
						lvi = New ListViewItem(.Name, 0)
						lvi.SubItems.Add(fi.SizeToString)
						lvi.SubItems.Add(.LastWriteTime.ToString("g", Threading.Thread.CurrentThread.CurrentCulture))
					End If


					lvi.Tag = fi
					lvFTP.Items.Add(lvi)

				End With
			Next
			lvFTP.ResumeLayout()

			lblPWD.Text = mClientFtp.RemotePath
		Catch ex As Exception
			MainLog.WriteError(ex.Message)
			mErrore = True
		End Try
	End Sub
#End Region
#Region " Log "
	Private Sub ftp_Log(ByVal sender As Object, ByVal e As MsgEventArgs) Handles mClientFtp.Log
	End Sub
#End Region
#Region " Percent "
	Private Sub ftp_Percent(ByVal sender As Object, ByVal e As PercentEventArgs) Handles mClientFtp.Percent
	End Sub
#End Region
#Region " Progress "
	Private Sub ftp_Progress(ByVal sender As Object, ByVal e As MsgEventArgs) Handles mClientFtp.Progress
		mStato.Text = e.Message
	End Sub
#End Region
#Region " Started "
	Private Sub ftp_Started(ByVal sender As Object, ByVal e As EventArgs) Handles mClientFtp.Started
	End Sub
#End Region
#End Region
#Region " Stato Handlers "

	''' <summary>
	''' Only the FTP client gets an explicit Cancel. In SFTP mode the flag alone stops a chain at
	''' its next completion.
	''' </summary>
	Private Sub mStato_Cancel(ByVal sender As Object, ByVal e As System.EventArgs) Handles mStato.Cancel
		mCancel = True
		If mClientFtp IsNot Nothing Then
			mClientFtp.Cancel()
		End If
	End Sub
#End Region
#Region " SFTP Handlers "
#Region " Cancelled "
	Private Sub sftp_Cancelled(ByVal sender As Object, ByVal e As EventArgs) Handles mClientSftp.Cancelled
		mStato.Close()
	End Sub
#End Region
#Region " Completed "
	Private Sub sftp_Completed(ByVal sender As Object, ByVal e As EventArgs) Handles mClientSftp.Completed
	End Sub
#End Region
#Region " CommandCompleted "
	''' <summary>
	''' Mirrors the FTP chain logic with the SFTP command names. A rename completion also reloads
	''' the list.
	''' </summary>
	Private Sub sftp_CommandCompleted(ByVal sender As Object, ByVal e As ZNET.SFTP.CommandCompletedEventArgs) Handles mClientSftp.CommandCompleted
		Select Case e.Command
			Case ComandiSFTP.Delete
				mStato.Close()
			Case ComandiSFTP.ChangeDirectory, ComandiSFTP.ParentDirectory
				mClientSftp.BeginGetList()
				mStato.Text = TestiComuni.AttenderePrego
			Case ComandiSFTP.DeleteFile, ComandiSFTP.RemoveDirectory
				mFileIndex += 1
				If mFileIndex < mFileCount AndAlso Not mCancel Then
					elimina(lvFTP.SelectedItems(mFileIndex))
				Else
					mClientSftp.BeginGetList()
					mStato.Text = TestiComuni.AttenderePrego
				End If
			Case ComandiSFTP.CreateDirectory, ComandiSFTP.RenameFile
				mClientSftp.BeginGetList()
				mStato.Text = TestiComuni.AttenderePrego
			Case ComandiSFTP.DownloadFile
				If mEdit Then
					mStato.Close()
					mErrore = False
				Else
					expBrowser.RefreshBrowser()
					Dim lvi As ListViewItem
					mFileIndex += 1
					If mFileIndex < mFileCount AndAlso Not mCancel Then
						lvi = lvFTP.SelectedItems(mFileIndex)
						mClientSftp.BeginDownloadFile(lvi.Text, expBrowser.SelectedComboItem.CShItem.Path + "\" + lvi.Text)
					Else
						mStato.Close()
					End If
				End If
			Case ComandiSFTP.UploadFile
				If mEdit Then
					mEdit = False
					mStato.Close()
					Try
						If IO.File.Exists(mTempFile) Then
							IO.File.Delete(mTempFile)
						End If
					Catch ex As Exception

					End Try
				Else
					mFileIndex += 1
					If mFileIndex < mFileCount AndAlso Not mCancel Then
						mClientSftp.BeginUploadFile(expBrowser.SelectedListItems(mFileIndex).CShItem.Path)
					Else
						mClientSftp.BeginGetList()
						mStato.Text = TestiComuni.AttenderePrego
					End If
				End If
		End Select
		mCancel = False
	End Sub
#End Region
#Region " GetListCompleted  "
	''' <summary>
	''' Unlike the FTP list, no ".." row is added here. The file size is shown as the raw
	''' Attributes.Size number, unformatted.
	''' </summary>
	Private Sub sftp_GetListCompleted(ByVal sender As Object, ByVal e As ZNET.SFTP.GetListCompletedEventArgs) Handles mClientSftp.GetListCompleted
		Try
			mStato.Close()
			Dim files As List(Of Renci.SshNet.Sftp.SftpFile) = e.Files

			lvFTP.Items.Clear()
			lvFTP.SuspendLayout()
			Dim lvi As ListViewItem
			For Each fi As Renci.SshNet.Sftp.SftpFile In files
				With fi

					If .IsDirectory Then
						lvi = New ListViewItem(.Name, 1)
						lvi.SubItems.Add(DIR)

						lvi.SubItems.Add(.LastWriteTime.ToString("g", Threading.Thread.CurrentThread.CurrentCulture))
					ElseIf .IsSymbolicLink Then
						lvi = New ListViewItem(.Name, 5)
						lvi.SubItems.Add(LNK)
						lvi.SubItems.Add(.LastWriteTime.ToString("g", Threading.Thread.CurrentThread.CurrentCulture))
					Else
						lvi = New ListViewItem(.Name, 0)
						lvi.SubItems.Add(.Attributes.Size.ToString())
						lvi.SubItems.Add(.LastWriteTime.ToString("g", Threading.Thread.CurrentThread.CurrentCulture))
					End If

					lvi.Tag = fi
					lvFTP.Items.Add(lvi)

				End With
			Next
			lvFTP.ResumeLayout()

			lblPWD.Text = mClientSftp.RemotePath
		Catch ex As Exception
			MainLog.WriteError(ex.Message)
			mErrore = True
		End Try
	End Sub
#End Region
#Region " Progress "
	''' <summary>
	''' Progress messages become the status window's text.
	''' </summary>
	Private Sub sftp_Progress(ByVal sender As Object, ByVal e As MsgEventArgs) Handles mClientSftp.Progress
		mStato.Text = e.Message
	End Sub
#End Region
#Region " Started "
	Private Sub sftp_Started(ByVal sender As Object, ByVal e As EventArgs) Handles mClientSftp.Started
	End Sub
#End Region
#Region " Percent "
	Private Sub sftp_Percent(ByVal sender As Object, ByVal e As PercentEventArgs) Handles mClientSftp.Percent
	End Sub
#End Region
#Region " Log "
	Private Sub sftp_Log(ByVal sender As Object, ByVal e As MsgEventArgs) Handles mClientSftp.Log
	End Sub
#End Region
#Region " Error "
	Private Sub sftp_Error(ByVal sender As Object, ByVal e As MsgEventArgs) Handles mClientSftp.Error
		MainLog.WriteError(e.Message)
	End Sub
#End Region

#Region " Failed "
	''' <summary>
	''' Same effect as the FTP failure handler: sets mErrore, closes the status window and logs the
	''' message.
	''' </summary>
	Private Sub sftp_Failed(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs) Handles mClientSftp.Failed
		mErrore = True
		mStato.Close()
		MainLog.WriteError(e.Exception.Message)
	End Sub
#End Region
#End Region
#End Region
#End Region
End Class
End Namespace

Imports System.ComponentModel

Namespace Controlli

    ''' <summary>
    ''' Scelta di una cartella (FolderBrowserDialog). Initialized viene generato subito prima che la
    ''' finestra si apra: è il momento di chiamare SetSelection per preselezionare una cartella.
    ''' </summary>
    <DefaultEvent("Initialized")>
    Public Class ShellFolderBrowser
        Inherits Component

#Region " Campi "

        Private mTitle As String = String.Empty
        Private mBrowseFlags As BrowseFlags = BrowseFlags.ReturnOnlyFSDirs
        Private mFolderPath As String = String.Empty
        Private mSelezione As String = String.Empty

#End Region

#Region " Eventi "

        Public Event Initialized As EventHandler

#End Region

#Region " Proprietà "

        ''' <summary>
        ''' Testo mostrato sopra l'albero delle cartelle.
        ''' </summary>
        <DefaultValue("")>
        Public Property Title() As String
            Get
                Return mTitle
            End Get
            Set(ByVal value As String)
                mTitle = If(value, String.Empty)
            End Set
        End Property

        ''' <summary>
        ''' Opzioni della finestra; NoNewFolderButton toglie il pulsante per creare una cartella.
        ''' </summary>
        Public Property BrowseFlags() As BrowseFlags
            Get
                Return mBrowseFlags
            End Get
            Set(ByVal value As BrowseFlags)
                mBrowseFlags = value
            End Set
        End Property

        ''' <summary>
        ''' Cartella scelta con l'ultimo ShowDialog confermato.
        ''' </summary>
        <Browsable(False)>
        Public ReadOnly Property FolderPath() As String
            Get
                Return mFolderPath
            End Get
        End Property

#End Region

#Region " Metodi "

        ''' <summary>
        ''' Cartella selezionata all'apertura; da chiamare nel gestore di Initialized.
        ''' </summary>
        Public Sub SetSelection(ByVal path As String)
            mSelezione = If(path, String.Empty)
        End Sub

        ''' <summary>
        ''' Apre la finestra. True se l'utente ha confermato una cartella (in FolderPath).
        ''' </summary>
        Public Function ShowDialog(ByVal owner As IWin32Window) As Boolean
            Using d As New FolderBrowserDialog()
                d.Description = mTitle
                d.ShowNewFolderButton = (mBrowseFlags And BrowseFlags.NoNewFolderButton) = 0
                mSelezione = mFolderPath
                RaiseEvent Initialized(Me, EventArgs.Empty)
                If mSelezione.Length > 0 AndAlso IO.Directory.Exists(mSelezione) Then d.SelectedPath = mSelezione
                If d.ShowDialog(owner) = DialogResult.OK Then
                    mFolderPath = d.SelectedPath
                    Return True
                End If
                Return False
            End Using
        End Function

#End Region

    End Class

End Namespace

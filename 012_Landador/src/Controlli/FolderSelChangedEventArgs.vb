Option Strict On
Option Explicit On 
Imports System.Text
Imports Landador.Win32

Namespace Controlli
''' <summary>
''' Holds a shell item ID list that Dispose frees with SHFreeMalloc. Both properties read the
''' pointer, so use them only before Dispose, and call Dispose once.
''' </summary>
Public Class FolderSelChangedEventArgs
    Inherits EventArgs
    Implements IDisposable
#Region "Campi e costruttori"
    Private _PidlCurSel As IntPtr 'Identifica la cartella attualmente selezionata.

    Friend Sub New(ByVal CurSelFolderPidl As IntPtr)
        _PidlCurSel = CurSelFolderPidl
    End Sub

#End Region
    ''' <summary>
    ''' Pidl (Id relativo nella gerarchia della shell) della cartella attualmente selezionata.
    ''' </summary>
    Public ReadOnly Property CurSelFolderPidl() As IntPtr
        Get
            Return _PidlCurSel
        End Get
    End Property
    ''' <summary>
    ''' Percorso della cartella attualmente selezionata.
    ''' </summary>
    Public ReadOnly Property CurSelFolderPath() As String
        Get
            ' 260 is MAX_PATH, the buffer size SHGetPathFromIDList expects.
            Dim Buffer As New StringBuilder(260)
            Shell32.SHGetPathFromIDList(_PidlCurSel, Buffer)
            Return Buffer.ToString
        End Get
    End Property
#Region "Dispose"
    Public Sub Dispose() Implements IDisposable.Dispose
        Shell32.SHFreeMalloc(_PidlCurSel)
    End Sub

#End Region

End Class
End Namespace

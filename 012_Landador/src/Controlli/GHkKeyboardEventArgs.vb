' Carries a key event from the global keyboard hook as a KeyEventArgs built from the key data,
' plus a separately supplied virtual-key code.
Imports System.ComponentModel

Namespace Controlli
''' <summary>
''' Dati dell'evento di tastiera intercettato dall'hook globale.
''' </summary>
<DebuggerNonUserCode()> _
Public Class GHkKeyboardEventArgs
    Inherits KeyEventArgs
    Private _VirtualKeyCode As Keys

    Public Sub New(ByVal keyData As Keys, ByVal virtualKeyCode As Keys)
        MyBase.New(keyData)
        _VirtualKeyCode = virtualKeyCode
    End Sub

    ''' <summary>
    ''' Shadowed only to hide it from IntelliSense and the debugger. Both accessors pass straight
    ''' through to the base value.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)> _
    <DebuggerBrowsable(DebuggerBrowsableState.Never)> _
    Public Shadows Property SuppressKeyPress() As Boolean
        Get
            Return MyBase.SuppressKeyPress
        End Get
        Set(ByVal value As Boolean)
            MyBase.SuppressKeyPress = value
        End Set
    End Property

    ''' <summary>
    ''' Codice del tasto virtuale premuto.
    ''' </summary>
    Public ReadOnly Property VirtualKeyCode() As Keys
        Get
            Return _VirtualKeyCode
        End Get
    End Property

End Class
End Namespace

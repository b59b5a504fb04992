Option Strict On
Option Explicit On 
Imports System.ComponentModel
Namespace Controlli
''' <summary>
''' Define an implementation of the System.Windows.Forms.ContextMenu
''' class that allows images from an ImageList to be displayed
''' in the menu, in the same way as the Office 2000 and Office XP
''' menus do.
''' </summary>
<ToolboxItem(True)> _
Public Class IconContextMenu
    Inherits System.Windows.Forms.ContextMenu
    ''' <summary>
    ''' IconMenuItem reads this list through GetContextMenu when drawing icons. With no list, items
    ''' draw without images.
    ''' </summary>
    Private _ImageList As ImageList
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Costruttore che inizializza l'oggetto impostando i menu figli.
    ''' </summary>
    ''' <param name="items">Array di menu figli.</param>
    Public Sub New(ByVal items() As IconMenuItem)
        ' The items become the menu's children through the base ContextMenu constructor.
        MyBase.New(items)
    End Sub

    ''' <summary>
    ''' La lista delle immagini da associare al menù.
    ''' </summary>
    Public Property IconImageList() As ImageList
        Get
            Return _ImageList
        End Get
        Set(ByVal Value As ImageList)
            _ImageList = Value
        End Set
    End Property

End Class
End Namespace

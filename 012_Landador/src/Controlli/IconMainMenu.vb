Option Strict On
Option Explicit On 
Namespace Controlli
''' <summary>
''' Define an implementation of the System.Windows.Forms.MainMenu
''' class that allows images from an ImageList to be displayed
''' in the menu, in the same way as the Office 2000 and Office XP
''' menus do.
''' </summary>
Public Class IconMainMenu
    Inherits System.Windows.Forms.MainMenu
    ''' <summary>
    ''' Items look up this list through GetMainMenu before trying a context menu, so a main menu's
    ''' list takes precedence.
    ''' </summary>
    Private _ImageList As ImageList

    ''' <summary>
    ''' Costruttore dell'oggetto.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Costruttore della classe che imposta i menu figli.
    ''' </summary>
    ''' <param name="items">Array di menu figli.</param>
    Public Sub New(ByVal items() As IconMenuItem)
        ' The items become the menu's top-level children through the base MainMenu constructor.
        MyBase.New(items)
    End Sub
    ''' <summary>
    ''' Lista di immagini da associare al menu.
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

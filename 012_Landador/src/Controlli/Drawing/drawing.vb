Imports System.Drawing.Design
Imports System.Drawing.Drawing2D

#Region "AppearenceBox"

Namespace Controlli.Drawing

    ''' <summary>
    ''' Defines the GUI appearence aiming at drawing the hosting controls
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum VisualStyle
        ''' <summary>
        ''' The control is Ide style
        ''' </summary>
        IDE
        ''' <summary>
        ''' The control is Plain style
        ''' </summary>
        Plain
    End Enum

    ''' <summary>
    ''' Defines the basic arrow glyphs
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum ArrowGlyph
        ''' <summary>
        ''' For defining an up arrow
        ''' </summary>
        Up
        ''' <summary>
        ''' For defining a down arrow
        ''' </summary>
        Down
        ''' <summary>
        ''' For defining a left arrow
        ''' </summary>
        Left
        ''' <summary>
        ''' For defining a right arrow
        ''' </summary>
        Right
    End Enum

    ''' <summary>
    ''' Used to draw something, in a control or in a UITypeEditor, following a preferred direction
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum Direction
        ''' <summary>
        ''' Vertical
        ''' </summary>
        Vertical
        ''' <summary>
        ''' Horizontal
        ''' </summary>
        Horizontal
    End Enum

End Namespace

#End Region

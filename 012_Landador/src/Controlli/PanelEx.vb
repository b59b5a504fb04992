Option Infer On

Imports System.ComponentModel

Imports Landador.Controlli.Design

Namespace Controlli

    ''' <summary>
    ''' Represents a Windows control pane with custom style.
    ''' </summary>
    <Designer(GetType(PanelExDesigner(Of PanelExDesignerActionList)))>
    <DefaultProperty("Style")>
    Public Class PanelEx : Inherits System.Windows.Forms.Panel

        ' Private members
        Private mStyle As StyleProperties

        ''' <summary>
        ''' Create a new instance of the class <see cref="PanelEx"/>.
        ''' </summary>
        Public Sub New()
            ' Enable the DoubleBuffer style and custom control style
            SetStyle(ControlStyles.DoubleBuffer, True)
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            ' AllPaintingInWmPaint skips the separate background erase, and with DoubleBuffer this
            ' avoids flicker.
            SetStyle(ControlStyles.AllPaintingInWmPaint, True)
            ' ResizeRedraw repaints the whole panel on every resize, not only the newly exposed
            ' area.
            SetStyle(ControlStyles.ResizeRedraw, True)
            ' UpdateStyles applies the styles set above to the control.
            UpdateStyles()
        End Sub

        ''' <summary>
        ''' Gets the style of the control.
        ''' </summary>
        <Category("Design"), DesignerSerializationVisibility(DesignerSerializationVisibility.Content), Browsable(True)>
        Public ReadOnly Property Style() As StyleProperties
            Get
                ' The style is created on first access and bound to this panel, so the designer
                ' and code always share one instance. Content serialization writes its members
                ' rather than replacing the object.
                If mStyle Is Nothing Then
                    mStyle = New StyleProperties(Me)
                End If
                Return mStyle
            End Get
        End Property

        ''' <summary>
        ''' Raises the <see cref="Windows.Forms.Control.Paint" /> event.
        ''' </summary>
        ''' <param name="e">A <see cref="Windows.Forms.PaintEventArgs" /> that contains the event data.</param>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' The style paints after the base raises Paint, so it draws over anything Paint
            ' handlers drew.
            Style.Paint(e)
        End Sub

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            MyBase.OnPaintBackground(e)
            Style.PaintBackground(e)
        End Sub

    End Class

End Namespace

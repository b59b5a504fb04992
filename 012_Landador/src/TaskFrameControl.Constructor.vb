''' <summary>
''' Transparent, double buffered control hosted by a TaskFrame
''' </summary>
Partial Friend NotInheritable Class TaskFrameControl
    Inherits System.Windows.Forms.Control

    Public Sub New(ByVal taskFrame As Landador.Controlli.TaskFrame)
        Debug.Assert(Not (taskFrame Is Nothing))
        _taskFrame = taskFrame
        _isHot = False
        _isPressed = False
        ' AllPaintingInWmPaint with DoubleBuffer paints in one buffered pass, and ResizeRedraw
        ' repaints on every resize. SupportsTransparentBackColor must be set before BackColor
        ' becomes Transparent, otherwise the control rejects that color.
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        SetStyle(ControlStyles.CacheText, True)
        BackColor = Color.Transparent
    End Sub

End Class

''' <summary>
''' Each subclass paints itself onto the Graphics it is given.
''' </summary>
Public MustInherit Class graphicsitem
    Public color As Color
    Public isfilled As Boolean
    Public rectangle As Rectangle
    Public MustOverride Sub draw(ByVal graphics As Graphics)

    ''' <summary>
    ''' Sets the color, the fill and a size by size rectangle centred on x, y.
    ''' </summary>
    Public Sub setpoint(ByVal x As Integer, ByVal y As Integer, ByVal size As Integer, ByVal colorpass As Color, ByVal filled As Boolean)
        color = colorpass
        isfilled = filled
        rectangle = New Rectangle(x - size \ 2, y - size \ 2, size, size)
    End Sub
End Class

Public Class graphicscircle
    Inherits graphicsitem
    ''' <summary>
    ''' Fills the ellipse inscribed in rectangle with color.
    ''' </summary>
    Public Overrides Sub draw(ByVal graphics As System.Drawing.Graphics)
        Dim brush As New System.Drawing.SolidBrush(color)
        graphics.FillEllipse(brush, rectangle)
        brush.Dispose()
    End Sub
End Class

''' <summary>
''' Each subclass paints itself onto the Graphics it is given.
''' </summary>
Public MustInherit Class graphicsitem
    Public color As Color
    Public isfilled As Boolean
    Public rectangle As Rectangle
    Public MustOverride Sub draw(ByVal graphics As Graphics)
End Class

Public Class graphicscircle
    Inherits graphicsitem
    ''' <summary>
    ''' Fills the ellipse inscribed in rectangle with color.
    ''' </summary>
    Public Overrides Sub draw(ByVal graphics As System.Drawing.Graphics)
        Dim brush As New System.Drawing.SolidBrush(color)
        graphics.FillEllipse(brush, rectangle)
    End Sub
End Class

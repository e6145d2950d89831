''' <summary>
''' Keeps canvas drawing state: an ArrayList of graphics items and the current tool, size and
''' colour, which start as a medium black circle pen.
''' </summary>
Public Class paintcanvas
    Public graphicsitems As New ArrayList
    Public graphictool As graphictools = graphictools.circlepen
    Public graphicsize As graphicsizes = graphicsizes.medium
    Public graphicolor As Color = Color.Black

    Public Enum graphictools
        circlepen
    End Enum

    Public Enum graphicsizes
        small = 4
        medium = 10
        large = 20
    End Enum

    Private Sub paintcanvas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class

''' <summary>
''' Both the done and cancel buttons only hide the form instead of closing it, so the instance and
''' its control values stay available.
''' </summary>
Public Class advfield

    Private Sub cmddone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddone.Click
        Me.Hide()
    End Sub

    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Me.Hide()
    End Sub
End Class

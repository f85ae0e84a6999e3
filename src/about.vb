' Clicking the label hides the about form instead of closing it.
Option Compare Text

Public Class about


    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Me.Visible = False
    End Sub
End Class

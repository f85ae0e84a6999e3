Option Compare Text

Public Class Confirm

    ''' <summary>
    ''' Button1 ends the whole application, while Button2 below closes only this dialog and leaves
    ''' the other forms open.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Application.Exit()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class

Option Compare Text

Public Class filehash

    ''' <summary>
    ''' Core has hidden itself by then, so closing this ends the program.
    ''' </summary>
    Private Sub filehash_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Application.Exit()
    End Sub
End Class

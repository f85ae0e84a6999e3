Public Class choosestream

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        ' The address is kept in user settings under the AFP section and key.
        SaveSetting("AFP", "AFP", "AFP", TextBox1.Text)
        Me.Close()
    End Sub
End Class

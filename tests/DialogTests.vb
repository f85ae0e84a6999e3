''' <summary>
''' Opens dialogs from the main form's menu items and checks how each one closes. The exit item
''' opens Confirm: Button2 closes only that dialog, and Button1 leaves no open forms. The about
''' dialog hides on a Label1 click. The settings test toggles Check1 and sets Text7, saves with
''' Command7, reopens config and expects get_style to bring both back, then writes back the values
''' read at the start.
''' </summary>
Public Class DialogTests
    Inherits WithPlayer

    <Fact>
    Public Sub ExitAsksAndNoStays()
        f.MenuItem46.PerformClick()
        Dim c = Open(Of AFPdotNET.Confirm)()
        c.Button2.PerformClick()
        Assert.True(Pump(Function() Open(Of AFPdotNET.Confirm)() Is Nothing))
        Assert.True(f.Visible)
    End Sub

    <Fact>
    Public Sub ExitAsksAndYesQuits()
        f.MenuItem46.PerformClick()
        Open(Of AFPdotNET.Confirm)().Button1.PerformClick()
        Assert.True(Pump(Function() Application.OpenForms.Count = 0))
    End Sub

    <Fact>
    Public Sub AboutOpensAndOkHidesIt()
        f.MenuItem12.PerformClick()
        Dim a = Open(Of AFPdotNET.about)()
        Assert.True(a.Visible)
        Raise(a.Label1, "OnClick")
        Assert.False(a.Visible)
    End Sub

    <Fact>
    Public Sub SettingsAreAsLeftWhenOpenedAgain()
        Dim was = {GetSetting("Advanced Flash Player", "Settings", "Check1"), GetSetting("Advanced Flash Player", "Settings", "Text7")}
        f.MenuItem13.PerformClick()
        Dim c = Open(Of AFPdotNET.config)()
        Dim ticked = Not c.Check1.Checked
        Dim path = "/tmp/" & Guid.NewGuid().ToString("N") & "/browser"
        c.Check1.Checked = ticked
        c.Text7.Text = path
        c.Command7.PerformClick()
        Assert.True(Pump(Function() Open(Of AFPdotNET.config)() Is Nothing))
        f.MenuItem13.PerformClick()
        c = Open(Of AFPdotNET.config)()
        Assert.Equal(ticked, c.Check1.Checked)
        Assert.Equal(path, c.Text7.Text)
        Assert.NotNull(c.Picture1.Image)
        c.Check1.Checked = was(0) = "True"
        c.Text7.Text = was(1)
        c.Command7.PerformClick()
    End Sub
End Class

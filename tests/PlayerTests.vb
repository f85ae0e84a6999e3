Imports System.IO
Imports System.Text

''' <summary>
''' Each test gets a fresh main window, f, from WithPlayer, which closes every form and deletes the
''' saved AFP settings in Dispose.
''' </summary>
Public Class PlayerTests
    Inherits WithPlayer

    <Fact>
    Public Sub AnOpenedMovieSetsTheSliderAndTheLabelsCountFromItsRate()
        ' Load passes the movie through the saved setting and waits until the Flash control holds
        ' it.
        Load(f, SwfFile(100, 12))
        Assert.True(Pump(Function() f.slider.Maximum = 100))
        Assert.True(f.swf.Playing)
        Assert.True(Pump(Function() Val(f.Label28.Text) >= 10, 3000), "frames per second: " & f.Label28.Text)
        ' Length is frames over the shown rate, cut to whole seconds: at 12 per second, Int(100 /
        ' 12) = 8 gives "8 seconds".
        Assert.Equal(Int(100 / CDbl(f.Label28.Text)) & " seconds", f.movieLength.Text)
        Assert.EndsWith(" seconds", f.timeLeft.Text)
        ' Label3 stops playback, after which the rate and both times read zero.
        Raise(f.Label3, "OnClick")
        Assert.True(Pump(Function() f.Label28.Text = "0"))
        Assert.Equal("0 seconds", f.movieLength.Text)
        Assert.Equal("0 seconds", f.timeLeft.Text)
    End Sub

    <Fact>
    Public Sub FileOpenFilePlaysTheChosenMovie()
        Dim movie = SwfFile(600, 12)
        ' The name is set first and OK presses the dialog's accept button, so the dialog returns
        ' this path.
        f.cdi.FileName = movie
        Answer(DialogResult.OK)
        f.MenuItem50.PerformClick()
        Assert.Equal(movie, f.swf.Movie)
        Assert.True(Pump(Function() f.Label28.Text = "12", 8000), "frames per second: " & f.Label28.Text)
        Assert.Equal("50 seconds", f.movieLength.Text)
        Answer(DialogResult.Cancel)
        f.MenuItem50.PerformClick()
        Assert.Equal("", f.swf.Movie)
    End Sub

    <Fact>
    Public Sub PlayPauseStopStepAndSeek()
        Load(f, SwfFile(100, 12))
        Raise(f.command1, "OnClick")
        Assert.False(f.swf.Playing)
        Raise(f.command1, "OnClick")
        Assert.True(f.swf.Playing)
        Raise(f.Label3, "OnClick")
        Assert.False(f.swf.Playing)
        Assert.True(Pump(Function() f.slider.Maximum = 100))
        f.slider.Value = 50
        ' The seek to frame 50 follows the Scroll event raised after the value is set.
        Raise(f.slider, "OnScroll")
        Assert.Equal(50, f.swf.CurrentFrame)
        ' Label10 steps one frame forward and Label8 one back: 50, 51, then 49.
        Raise(f.Label10, "OnClick")
        Assert.Equal(51, f.swf.CurrentFrame)
        Raise(f.Label8, "OnClick")
        Raise(f.Label8, "OnClick")
        Assert.Equal(49, f.swf.CurrentFrame)
        ' After one Label1 click the frame moves past 51 while Playing reads False; a second click
        ' sets it True.
        Raise(f.Label1, "OnClick")
        Assert.True(Pump(Function() f.swf.CurrentFrame >= 51))
        Assert.False(f.swf.Playing)
        Raise(f.Label1, "OnClick")
        Assert.True(f.swf.Playing)
    End Sub

    <Fact>
    Public Sub FastForwardInBothModesAndRewindRunOnlyWhileHeld()
        Load(f, SwfFile(1000, 12))
        Raise(f.Label3, "OnClick")
        ' The fast-forward modes are exclusive, so one is checked; the test starts in MenuItem34's
        ' mode.
        Assert.True(f.MenuItem34.Checked Xor f.MenuItem35.Checked)
        If f.MenuItem35.Checked Then f.MenuItem34.PerformClick()
        ' Fast-forward runs only while Label36 is held: after the release the frame stays put for
        ' 200 ms.
        Raise(f.Label36, "OnMouseDown", Mouse())
        Assert.True(Pump(Function() f.swf.CurrentFrame >= 5))
        Raise(f.Label36, "OnMouseUp", Mouse())
        Dim held = f.swf.CurrentFrame
        Wait(200)
        Assert.Equal(held, f.swf.CurrentFrame)

        ' MenuItem35's mode unchecks MenuItem34 and must gain at least 100 frames within five
        ' seconds.
        f.MenuItem35.PerformClick()
        Assert.False(f.MenuItem34.Checked)
        Raise(f.Label36, "OnMouseDown", Mouse())
        Assert.True(Pump(Function() f.swf.CurrentFrame >= held + 100))
        Raise(f.Label36, "OnMouseUp", Mouse())
        held = f.swf.CurrentFrame
        Wait(200)
        Assert.Equal(held, f.swf.CurrentFrame)

        f.swf.GotoFrame(5)
        ' Rewinding from frame 5 wraps to the end of the 1000 frames.
        Raise(f.Label37, "OnMouseDown", Mouse())
        Assert.True(Pump(Function() f.swf.CurrentFrame > 900), "rewind wraps to the end")
        Raise(f.Label37, "OnMouseUp", Mouse())
        held = f.swf.CurrentFrame
        Wait(200)
        Assert.Equal(held, f.swf.CurrentFrame)
    End Sub

    <Fact>
    Public Sub FullScreenAndBackByTheShortcut()
        ' A normal window, so its bounds can be checked after full screen ends.
        f.WindowState = FormWindowState.Normal
        Dim bounds = f.Bounds
        Assert.NotEqual(Shortcut.None, f.FullScreen.Shortcut)
        f.FullScreen.PerformClick()
        Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)
        Assert.Equal(Screen.PrimaryScreen.Bounds.Width, f.Width)
        Assert.False(f.MenuItem1.Visible Or f.MenuItem15.Visible Or f.Panel1.Visible)
        ' ProcessCmdKey is protected, so it is called by reflection with the menu's shortcut as
        ' the key, since Shortcut values are Keys values.
        f.GetType().GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {New Message, CType(f.FullScreen.Shortcut, Keys)})
        Assert.Equal(FormBorderStyle.Sizable, f.FormBorderStyle)
        Assert.True(f.MenuItem1.Visible And f.Panel1.Visible)
        Assert.Equal(bounds.Location, f.Location)
        Assert.Equal(bounds.Width, f.Width)
        Raise(f.Label27, "OnClick")
        Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)
    End Sub

    <Fact>
    Public Sub ThePanelTogglesAndResizesTheWindowOnlyWhenAsked()
        Assert.True(f.Panel1.Visible)
        Dim w = f.Width
        f.MenuItem5.PerformClick()
        Assert.False(f.Panel1.Visible)
        Assert.Equal(w, f.Width)
        f.MenuItem5.PerformClick()
        ' With MenuItem27 checked, hiding the panel narrows the window by the panel's width plus
        ' 50, and showing it restores it.
        f.MenuItem27.PerformClick()
        Assert.True(f.MenuItem27.Checked)
        f.MenuItem5.PerformClick()
        Assert.Equal(w - f.Panel1.Width - 50, f.Width)
        f.MenuItem5.PerformClick()
        Assert.True(f.Panel1.Visible)
        Assert.Equal(w, f.Width)
    End Sub

    <Fact>
    Public Sub AlwaysOnTopAndTheCursorMenus()
        f.MenuItem48.PerformClick()
        Assert.True(f.TopMost)
        f.MenuItem48.PerformClick()
        Assert.False(f.TopMost)
        f.MenuItem38.PerformClick()
        Assert.Equal("Hide", f.cursorState)
        f.MenuItem37.PerformClick()
        Assert.Equal("Show", f.cursorState)
    End Sub

    <Fact>
    Public Sub AStreamShowsItsProgressThenPlays()
        ' Ten parts 150 ms apart make the download last long enough for the info label to show its
        ' progress before playback starts.
        Dim url = Serve(New Dictionary(Of String, Byte()) From {{"/movie.swf", SwfBytes(240, 24, 20000)}}, 150) & "movie.swf"
        f.MenuItem24.PerformClick()
        Dim s = Open(Of AFPdotNET.choosestream)()
        s.TextBox1.Text = url
        Raise(s.Label2, "OnClick")
        Assert.True(Pump(Function() f.info.Visible AndAlso f.info.Text.Contains("recieved")), f.info.Text)
        Assert.True(Pump(Function() f.swf.TotalFrames = 240))
        Assert.True(Pump(Function() Not f.info.Visible))
        Assert.True(f.swf.Playing)
    End Sub
End Class

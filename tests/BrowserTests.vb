Imports System.Text

Public Class BrowserTests
    Inherits WithPlayer

    <Fact>
    Public Sub APageListsItsLinesAndBothSwfLinksAbsoluteAndOnePlays()
        Dim pages As New Dictionary(Of String, Byte())
        Dim root = Serve(pages)
        ' The page has seven lines. One has no movie link; the others link movies/one.swf twice
        ' (relative), two.swf (absolute) and /top.swf (rooted).
        pages("/dir/page.html") = Encoding.ASCII.GetBytes(
            "<html><body>" & vbLf &
            "<embed src=""movies/one.swf"" width=100>" & vbLf &
            "<p>no movie here</p>" & vbLf &
            "<object data=" & root & "other/two.swf></object>" & vbLf &
            "<param name=movie value='movies/one.swf'>" & vbLf &
            "<embed src=""/top.swf"">" & vbLf &
            "</body></html>")
        pages("/dir/movies/one.swf") = SwfBytes(30, 10)
        ' Label9 runs Label24_Click, which must show the browse panel.
        Raise(f.Label9, "OnClick")
        Assert.True(f.browse.Visible)
        f.address.Text = root & "dir/page.html"
        ' Enter runs GoButton_Click before the handler returns, so both lists can be read at once.
        Raise(f.address, "OnKeyPress", New KeyPressEventArgs(Chr(13)))
        Assert.Equal(7, f.ListBox1.Items.Count)
        Assert.Equal("<p>no movie here</p>", f.ListBox1.Items(2))
        ' one.swf appears twice because only back-to-back duplicates are dropped and two.swf lies
        ' between them. /top.swf resolves against the host root, not dir/.
        Dim found = {root & "dir/movies/one.swf", root & "other/two.swf", root & "dir/movies/one.swf", root & "top.swf"}
        Assert.Equal(found, f.ListBox2.Items.Cast(Of String)())
        ' The later TitleChange reloads the page with the address trimmed to dir/, and this must
        ' give the same list.
        Assert.True(Pump(Function() f.loadedPage.Text = root & "dir/page.html"))
        Assert.Equal(found, f.ListBox2.Items.Cast(Of String)())

        ' Double-clicking must hide the panel and load the entry, which reports the 30 frames
        ' given to SwfBytes.
        f.ListBox2.SelectedItem = found(0)
        Raise(f.ListBox2, "OnDoubleClick")
        Assert.False(f.browse.Visible)
        Assert.True(Pump(Function() f.swf.TotalFrames = 30))
        Assert.Equal(root & "dir/movies/one.swf", f.swf.Movie)
    End Sub

    <Fact>
    Public Sub BackAndForwardTakeOneClickEach()
        Dim pages As New Dictionary(Of String, Byte())
        Dim root = Serve(pages)
        ' The relative a.swf resolves against the root, so a's list holds root & "a.swf".
        pages("/a.html") = Encoding.ASCII.GetBytes("<embed src=""a.swf"">")
        pages("/b.html") = Encoding.ASCII.GetBytes("<embed src=""" & root & "b.swf"">")
        Raise(f.Label9, "OnClick")
        For Each page In {"a", "b"}
            f.address.Text = root & page & ".html"
            Raise(f.address, "OnKeyPress", New KeyPressEventArgs(Chr(13)))
            Assert.True(Pump(Function() f.loadedPage.Text = root & page & ".html"))
        Next
        ' GoButton_Click navigates again to the address already shown, which the AxWebBrowser stub
        ' keeps out of its history. One Back click therefore reaches a.html, and its list replaces
        ' b's.
        Raise(f.Label12, "OnClick")
        Assert.True(Pump(Function() f.address.Text = root & "a.html"))
        Assert.Equal({root & "a.swf"}, f.ListBox2.Items.Cast(Of String)())
        Raise(f.Label14, "OnClick")
        Assert.True(Pump(Function() f.address.Text = root & "b.html"))
        Assert.Equal({root & "b.swf"}, f.ListBox2.Items.Cast(Of String)())
    End Sub
End Class

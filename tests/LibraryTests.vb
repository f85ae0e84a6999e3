Imports System.IO

Public Class LibraryTests
    Inherits WithPlayer
    ''' <summary>
    ''' Each test instance gets a new folder under /dev/shm, and Dispose deletes it with its
    ''' contents.
    ''' </summary>
    Private ReadOnly tree As String = "/dev/shm/" & Guid.NewGuid().ToString("N")

    ''' <summary>
    ''' Files left by an earlier run are removed, so the checks that c:\go.bat is absent mean
    ''' something.
    ''' </summary>
    Public Sub New()
        Kill("c:\files.txt")
        Kill("c:\go.bat")
    End Sub

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        If Directory.Exists(tree) Then Directory.Delete(tree, True)
    End Sub

    Private Sub Kill(ByVal name As String)
        If File.Exists(name) Then File.Delete(name)
    End Sub

    ''' <summary>
    ''' Opens the dropper, points its folder browser at the folder and hands the answers to Answer
    ''' in the given order.
    ''' </summary>
    Private Function Library(ByVal folder As String, ByVal ParamArray answers() As DialogResult) As AFPdotNET.dropper
        f.MediaLibrary.PerformClick()
        Dim d = Open(Of AFPdotNET.dropper)()
        d.fb.SelectedPath = folder
        Answer(answers)
        Return d
    End Function

    <Fact>
    Public Sub AScanFindsTheMoviesAndImagesOfTheDriveAndAnEntryPlays()
        Directory.CreateDirectory(Path.Combine(tree, "sub dir"))
        ' a.swf, b.JPG, c.jpeg and sub dir/f.SWF match by extension regardless of case, while
        ' d.txt and e.swf.bak do not.
        For Each name In {"a.swf", "b.JPG", "c.jpeg", "d.txt", "e.swf.bak", "sub dir/f.SWF"}
            File.WriteAllBytes(Path.Combine(tree, name), SwfBytes(40, 8))
        Next
        ' The expected count takes every .swf, .jpg and .jpeg file under /dev/shm, not just the
        ' four in tree, so the scan must cover the whole drive.
        Dim onDrive = Directory.GetFiles("/dev/shm", "*", SearchOption.AllDirectories).Count(Function(p) {".swf", ".jpg", ".jpeg"}.Contains(Path.GetExtension(p).ToLower()))
        Dim d = Library(tree, DialogResult.Yes, DialogResult.Yes, DialogResult.OK)
        Assert.True(Pump(Function() d.ListBox1.Items.Contains("Found " & onDrive & " items in location " & tree), 10000), String.Join("|", d.ListBox1.Items.Cast(Of String)()))
        Assert.True(Pump(Function() d.ListBox2.Items.Count = onDrive))
        Assert.Contains(tree & "/sub dir/f.SWF", d.ListBox2.Items.Cast(Of String)())
        Assert.DoesNotContain(tree & "/d.txt", d.ListBox2.Items.Cast(Of String)())

        ' Once the list is emptied, Button2 must refill it with the same number of entries.
        d.ListBox2.Items.Clear()
        Assert.True(Pump(Function() d.Button2.Enabled))
        d.Button2.PerformClick()
        Assert.Equal(onDrive, d.ListBox2.Items.Count)

        d.ListBox2.SelectedItem = tree & "/a.swf"
        Raise(d.ListBox2, "OnDoubleClick")
        Assert.True(Pump(Function() f.swf.TotalFrames = 40))
        Assert.Equal(tree & "/a.swf", f.swf.Movie)
        Assert.Equal("", GetSetting("Advanced Flash Player", "Settings", "Focusback"))
        d.Button3.PerformClick()
        Assert.True(Pump(Function() Open(Of AFPdotNET.dropper)() Is Nothing))
    End Sub

    <Fact>
    Public Sub AFolderThatDoesNotExistIsNotReady()
        ' For a missing folder the scan must report Device not ready., write no c:\go.bat and
        ' enable Button2 and Button3 again.
        Dim d = Library(tree & "/missing", DialogResult.Yes, DialogResult.No, DialogResult.OK)
        Assert.True(Pump(Function() d.ListBox1.Items.Contains("Device not ready.")))
        Assert.False(File.Exists("c:\go.bat"))
        Assert.True(d.Button2.Enabled And d.Button3.Enabled)
        Directory.CreateDirectory(tree)
        d.fb.SelectedPath = tree
        ' The folder now exists, but with Cancel as the second answer, still no c:\go.bat may
        ' appear.
        Answer(DialogResult.Yes, DialogResult.Cancel)
        d.Button1.PerformClick()
        Assert.Contains("Device not ready.", d.ListBox1.Items.Cast(Of String)())
        Assert.False(File.Exists("c:\go.bat"))
    End Sub
End Class

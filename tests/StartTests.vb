Imports System.IO

''' <summary>
''' Unlike WithPlayer tests, each test starts the program itself; Dispose closes every form and
''' deletes the saved settings.
''' </summary>
Public Class StartTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub

    <Fact>
    Public Sub SplashFindsFlashAndOpensTheMainWindow()
        Dim f = Player()
        ' The splash reports the detected Flash version and hides once the main window is open.
        Assert.Equal("Detected flash 6", Open(Of AFPdotNET.Core)().Label1.Text)
        Assert.True(Pump(Function() Not Open(Of AFPdotNET.Core)().Visible))
    End Sub

    <Fact>
    Public Sub ClosingTheMainWindowEndsTheProgram()
        Dim f = Player()
        f.Close()
        Assert.True(Pump(Function() Application.OpenForms.Count = 0))
    End Sub

    <Fact>
    Public Sub AMissingInteropFileEndsOnFilehashAndClosingItEnds()
        Dim here = Environment.CurrentDirectory
        Dim away = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(away)
        ' Only the two AxInterop files are copied into a new folder made current, so
        ' Interop.ShockwaveFlashObjects.dll cannot be found there; the splash then opens filehash
        ' naming it instead of the main window.
        File.Copy(Path.Combine(here, "AxInterop.MSComctlLib.dll"), Path.Combine(away, "AxInterop.MSComctlLib.dll"))
        File.Copy(Path.Combine(here, "AxInterop.ShockwaveFlashObjects.dll"), Path.Combine(away, "AxInterop.ShockwaveFlashObjects.dll"))
        Environment.CurrentDirectory = away
        Try
            ' Core is built directly, since Player would fail waiting for the main window.
            Dim c As New AFPdotNET.Core
            c.Visible = True
            Assert.True(Pump(Function() Open(Of AFPdotNET.filehash)() IsNot Nothing))
            Assert.Null(Open(Of AFPdotNET.Form1)())
            Assert.Contains("Interop.ShockwaveFlashObjects.dll", Open(Of AFPdotNET.filehash)().Label1.Text)
            Assert.True(Pump(Function() Not c.Visible))
            Open(Of AFPdotNET.filehash)().Close()
            Assert.True(Pump(Function() Application.OpenForms.Count = 0))
        Finally
            ' Restoring the folder lets later tests find the interop files again.
            Environment.CurrentDirectory = here
        End Try
    End Sub
End Class

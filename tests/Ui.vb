Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>A test that starts the program to its main window, f, and ends it afterwards.</summary>
Public MustInherit Class WithPlayer
    Implements IDisposable

    Friend ReadOnly f As AFPdotNET.Form1 = Player()

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub
End Class

''' <summary>
''' Drives the program's forms as a user would: the message loop, events on controls, answers to
''' modal dialogs, a .swf file and a page server on this machine.
''' </summary>
Module Ui

    ''' <summary>Runs the message loop until the condition holds or ms have passed.</summary>
    Public Function Pump(ByVal cond As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim sw = Stopwatch.StartNew()
        Do
            Application.DoEvents()
            If cond() Then Return True
            Threading.Thread.Sleep(5)
        Loop While sw.ElapsedMilliseconds < ms
        Return cond()
    End Function

    Public Sub Wait(ByVal ms As Integer)
        Pump(Function() False, ms)
    End Sub

    ''' <summary>Raises a control's event the way a click or key would, e.g. Raise(label, "OnClick").</summary>
    Public Sub Raise(ByVal c As Control, ByVal name As String, Optional ByVal e As EventArgs = Nothing)
        c.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {If(e, EventArgs.Empty)})
    End Sub

    Public Function Mouse() As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)
    End Function

    Public Function Open(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

    ''' <summary>Answers the next modal dialogs in turn, as a click on their buttons would.</summary>
    Public Sub Answer(ByVal ParamArray results() As DialogResult)
        Dim q As New Queue(Of DialogResult)(results)
        Dim t As New Timer With {.Interval = 50}
        Dim last As Form = Nothing
        ' A dialog shown again can keep its last result, so only the form just answered is skipped.
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f IsNot last)
                               If d Is Nothing Then Exit Sub
                               last = d
                               Dim r = q.Dequeue()
                               ' OK is pressed on the dialog's own button, as a file dialog takes its file from that click.
                               If r = DialogResult.OK AndAlso d.AcceptButton IsNot Nothing Then d.AcceptButton.PerformClick() Else d.DialogResult = r
                               If q.Count = 0 Then t.Stop()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Starts the program at its splash, Core, and returns the main window it opens.</summary>
    Public Function Player() As AFPdotNET.Form1
        DeleteAll("AFP")
        Dim c As New AFPdotNET.Core
        c.Visible = True
        Assert.True(Pump(Function() Open(Of AFPdotNET.Form1)() IsNot Nothing), "the main window did not open")
        Return Open(Of AFPdotNET.Form1)()
    End Function

    ''' <summary>Closes every form, as the program's end does.</summary>
    Public Sub CloseAll()
        Application.Exit()
        Wait(50)
        DeleteAll("AFP")
    End Sub

    Private Sub DeleteAll(ByVal app As String)
        Try
            DeleteSetting(app)
        Catch
        End Try
    End Sub

    ''' <summary>Hands a movie to the main window as the library and the stream dialog do.</summary>
    Public Sub Load(ByVal f As AFPdotNET.Form1, ByVal movie As String)
        SaveSetting("AFP", "AFP", "AFP", movie)
        Assert.True(Pump(Function() f.swf.Movie = movie), "the movie was not loaded")
    End Sub

    ''' <summary>The bytes of an uncompressed .swf: header, an empty frame rectangle, rate and count.</summary>
    Public Function SwfBytes(ByVal frames As Integer, ByVal rate As Integer, Optional ByVal padding As Integer = 0) As Byte()
        Dim b As New List(Of Byte)(Text.Encoding.ASCII.GetBytes("FWS"))
        b.Add(6)
        b.AddRange(BitConverter.GetBytes(13 + padding))
        b.AddRange({0, 0, CByte(rate), CByte(frames And 255), CByte(frames >> 8)})
        b.AddRange(New Byte(padding - 1) {})
        Return b.ToArray()
    End Function

    Public Function SwfFile(ByVal frames As Integer, ByVal rate As Integer) As String
        Dim p = Path.Combine(Path.GetTempPath(), "afp-" & frames & "-" & rate & ".swf")
        File.WriteAllBytes(p, SwfBytes(frames, rate))
        Return p
    End Function

    ''' <summary>
    ''' Serves the given paths on 127.0.0.1; each body is sent in ten parts with a pause between,
    ''' so a download can be seen in progress. Returns the base address, ending in "/".
    ''' </summary>
    Public Function Serve(ByVal pages As Dictionary(Of String, Byte()), Optional ByVal pause As Integer = 0) As String
        Dim port = New Sockets.TcpListener(IPAddress.Loopback, 0)
        port.Start()
        Dim n = CType(port.LocalEndpoint, IPEndPoint).Port
        port.Stop()
        Dim l As New HttpListener
        l.Prefixes.Add("http://127.0.0.1:" & n & "/")
        l.Start()
        Dim th As New Threading.Thread(Sub()
                                           Do
                                               Dim c = l.GetContext()
                                               Dim body As Byte() = Nothing
                                               If pages.TryGetValue(c.Request.Url.AbsolutePath, body) Then
                                                   c.Response.ContentLength64 = body.Length
                                                   Dim part = Math.Max(1, body.Length \ 10)
                                                   For i = 0 To body.Length - 1 Step part
                                                       c.Response.OutputStream.Write(body, i, Math.Min(part, body.Length - i))
                                                       c.Response.OutputStream.Flush()
                                                       Threading.Thread.Sleep(pause)
                                                   Next
                                               Else
                                                   c.Response.StatusCode = 404
                                               End If
                                               c.Response.Close()
                                           Loop
                                       End Sub)
        th.IsBackground = True
        th.Start()
        Return "http://127.0.0.1:" & n & "/"
    End Function
End Module

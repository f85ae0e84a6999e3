' Stands in for the Flash player ActiveX control (AxInterop.ShockwaveFlashObjects.dll).
' It draws no movie; it reads the SWF header and keeps the movie's frame state.
Imports System.Diagnostics
Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Threading
Imports System.Windows.Forms

Namespace AxShockwaveFlashObjects

    Public Class AxShockwaveFlash
        Inherits Control

        Private ReadOnly _lock As New Object
        Private ReadOnly _clock As New Stopwatch
        Private _movie As String = ""
        Private _load As Integer ' bumped on every Movie set, so a stale download is dropped
        Private _total As Integer
        Private _rate As Double
        Private _percent As Integer
        Private _playing As Boolean
        Private _startFrame As Integer ' the frame when play started, or the frame while stopped

        ''' <summary>
        ''' These three only store what is set. The real control paints its background from BGColor
        ''' and resolves relative movie paths against Base, but this stub stays black and loads
        ''' Movie exactly as given.
        ''' </summary>
        Public Property BackgroundColor As Integer
        Public Property BGColor As String
        Public Property Base As String

        Public Sub New()
            BackColor = System.Drawing.Color.Black
        End Sub

        Public Property Movie As String
            Get
                Return _movie
            End Get
            Set(ByVal value As String)
                Dim gen As Integer
                SyncLock _lock
                    _load += 1
                    gen = _load
                    _movie = If(value, "")
                    _total = 0 : _rate = 0 : _percent = 0 : _startFrame = 0
                    _playing = False : _clock.Reset()
                End SyncLock
                Dim url As String = _movie
                If url = "" Then Return
                If url.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse
                   url.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
                    Dim t As New Thread(Sub() Download(url, gen))
                    t.IsBackground = True
                    t.Start()
                Else
                    Dim data As Byte() = Nothing
                    Try
                        data = File.ReadAllBytes(url)
                    Catch
                    End Try
                    Loaded(data, gen)
                End If
            End Set
        End Property

        Private Sub Download(ByVal url As String, ByVal gen As Integer)
            Dim buf As New MemoryStream
            Try
                Using resp As WebResponse = WebRequest.Create(url).GetResponse(), s As Stream = resp.GetResponseStream()
                    Dim length As Long = resp.ContentLength
                    Dim chunk(8191) As Byte
                    Do
                        Dim n As Integer = s.Read(chunk, 0, chunk.Length)
                        If n <= 0 Then Exit Do
                        buf.Write(chunk, 0, n)
                        SyncLock _lock
                            If gen <> _load Then Return
                            If length > 0 Then _percent = CInt(Math.Min(99, buf.Length * 100 \ length))
                        End SyncLock
                    Loop
                End Using
            Catch
                buf = Nothing
            End Try
            Loaded(If(buf Is Nothing, Nothing, buf.ToArray()), gen)
        End Sub

        ' Sets the frame count and rate from the file's bytes; plays at once if it has frames.
        Private Sub Loaded(ByVal data As Byte(), ByVal gen As Integer)
            Dim rate As Double, total As Integer
            If data IsNot Nothing Then total = ReadHeader(data, rate)
            SyncLock _lock
                If gen <> _load Then Return
                _total = total : _rate = rate : _percent = 100
                _startFrame = 0
                _playing = total > 0
                If _playing Then _clock.Restart()
            End SyncLock
        End Sub

        ' Returns the frame count (0 if not a SWF) and sets rate in frames per second.
        Private Shared Function ReadHeader(ByVal data As Byte(), ByRef rate As Double) As Integer
            Try
                If data.Length < 8 Then Return 0
                Dim sig As String = System.Text.Encoding.ASCII.GetString(data, 0, 3)
                Dim body As Stream
                If sig = "FWS" Then
                    body = New MemoryStream(data, 8, data.Length - 8)
                ElseIf sig = "CWS" Then
                    body = New DeflateStream(New MemoryStream(data, 10, data.Length - 10), CompressionMode.Decompress)
                Else
                    Return 0
                End If
                Dim b(20) As Byte ' a RECT is at most 17 bytes, then rate and count
                Dim got As Integer = 0
                Do While got < b.Length
                    Dim n As Integer = body.Read(b, got, b.Length - got)
                    If n <= 0 Then Exit Do
                    got += n
                Loop
                Dim pos As Integer = (5 + 4 * (b(0) >> 3) + 7) \ 8
                If got < pos + 4 Then Return 0
                rate = b(pos + 1) + b(pos) / 256.0
                Return b(pos + 2) Or (CInt(b(pos + 3)) << 8)
            Catch
                Return 0
            End Try
        End Function

        ' Callers hold _lock.
        Private Function Frame() As Integer
            If _total = 0 Then Return 0
            If Not _playing Then Return _startFrame
            Return CInt((_startFrame + CLng(Math.Floor(_clock.Elapsed.TotalSeconds * _rate))) Mod _total)
        End Function

        Private Function Clamp(ByVal n As Integer) As Integer
            Return Math.Max(0, Math.Min(n, _total - 1))
        End Function

        Public ReadOnly Property TotalFrames As Integer
            Get
                SyncLock _lock
                    Return _total
                End SyncLock
            End Get
        End Property

        Public Function CurrentFrame() As Integer
            SyncLock _lock
                Return Frame()
            End SyncLock
        End Function

        Public Function PercentLoaded() As Integer
            SyncLock _lock
                Return _percent
            End SyncLock
        End Function

        Public Property Playing As Boolean
            Get
                SyncLock _lock
                    Return _playing
                End SyncLock
            End Get
            Set(ByVal value As Boolean)
                If value Then Play() Else [Stop]()
            End Set
        End Property

        Public Function IsPlaying() As Boolean
            Return Playing
        End Function

        Public Sub Play()
            SyncLock _lock
                If _total = 0 OrElse _playing Then Return
                _playing = True
                _clock.Restart()
            End SyncLock
        End Sub

        Public Sub [Stop]()
            SyncLock _lock
                _startFrame = Frame()
                _playing = False
                _clock.Reset()
            End SyncLock
        End Sub

        Public Sub StopPlay()
            [Stop]()
        End Sub

        Public Sub Rewind()
            GotoFrame(0)
        End Sub

        Public Sub Forward()
            SyncLock _lock
                [Stop]()
                _startFrame = Clamp(_startFrame + 1)
            End SyncLock
        End Sub

        Public Sub Back()
            SyncLock _lock
                [Stop]()
                _startFrame = Clamp(_startFrame - 1)
            End SyncLock
        End Sub

        Public Sub GotoFrame(ByVal n As Integer)
            SyncLock _lock
                _startFrame = Clamp(n)
                If _playing Then _clock.Restart()
            End SyncLock
        End Sub

    End Class

End Namespace

' Plays movies and images in an embedded Flash control inside a window that also offers a
' web-browser panel, a side panel and a full-screen mode. A recurring MainTimer handler lays out
' the controls each tick, keeps the slider on the current frame and reports streaming progress. It
' also loads any movie path queued in the "AFP" registry setting, which the list-box double-click
' writes. Fast forward and rewind run only while a label is held down: mouse-down enables a timer
' and mouse-up disables it. Full-screen state lives in string fields that are saved on entry and
' restored on exit. Option Compare Text makes every string comparison in the file
' case-insensitive.
Option Compare Text

Imports System.IO
Imports System.Threading
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Security
Imports AxShockwaveFlashObjects
Imports ShockwaveFlashObjects


Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    
    ''' <summary>
    ''' w, h, t and l hold the windowed width, height, top and left as strings while the form is
    ''' full screen. FullScreen_Click fills them on entry and turns them back into numbers with CInt
    ''' on exit.
    ''' </summary>
    Public w As String
    Public txt As String
    Public h As String
    Public t As String
    Public l As String
    Public panelShown As String
    Public lastFrame As String
    ''' <summary>
    ''' While cursorState is still Nothing it matches neither "Show" nor "Hide", so MenuItem37 and
    ''' MenuItem38 both do nothing until FullScreen_Click sets it.
    ''' </summary>
    Public cursorState As String
    Public oldbrowsed As String
    Public version As String
    Public WithEvents FrameFF As System.Windows.Forms.Timer
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Picture2 As System.Windows.Forms.Panel
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents cdi As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents FullScreen As System.Windows.Forms.MenuItem
    Public WithEvents movieLength As System.Windows.Forms.Label
    Public WithEvents timeLeft As System.Windows.Forms.Label
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem34 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem35 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' TenFF is a System.Timers.Timer, so its Elapsed handler runs on a thread-pool thread unless
    ''' SynchronizingObject is set.
    ''' </summary>
    Friend WithEvents TenFF As System.Timers.Timer
    Friend WithEvents MenuItem40 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' fadein raises the form's Opacity in steps until it is fully opaque.
    ''' </summary>
    Friend WithEvents fadein As System.Windows.Forms.Timer
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem48 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents info As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents browse As System.Windows.Forms.Panel
    Friend WithEvents address As System.Windows.Forms.TextBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents stepper As System.Windows.Forms.Timer
    Friend WithEvents Openopt As System.Windows.Forms.Panel
    Friend WithEvents swf As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents hideOpenopt As System.Timers.Timer
    Friend WithEvents slider As System.Windows.Forms.TrackBar
    Friend WithEvents AxWebBrowser1 As AxSHDocVw.AxWebBrowser


    ''' <summary>
    ''' Switches between borderless full screen and the saved windowed layout, choosing the
    ''' direction by FormBorderStyle. Under On Error Resume Next a failing step is skipped and the
    ''' remaining steps still run.
    ''' </summary>
    Public Sub FullScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FullScreen.Click
        On Error Resume Next
        ' Label21_Click does nothing unless the browser panel is open; if it is open, it closes
        ' the panel and resumes the movie, so full screen always shows the movie.
        Label21_Click(Nothing, Nothing)
        If Me.FormBorderStyle = FormBorderStyle.None Then
            ' The border and size changes are made while the form is hidden and take effect
            ' together when Show runs.
            Me.Hide()
            FullScreen.Visible = True
            Label15.Visible = True
            MenuItem1.Visible = True
            MenuItem2.Visible = True
            MenuItem3.Visible = True
            MenuItem21.Visible = True
            MenuItem15.Visible = True
            ' panelShown holds whether Panel1 was showing before full screen hid it.
            If panelShown = "YES" Then Panel1.Visible = True
            If panelShown = "NO" Then Panel1.Visible = False
            ' CInt turns the saved strings back into numbers, so an "800" saved on entry restores
            ' a width of 800.
            Me.Width = CInt(w)
            Me.Height = CInt(h)
            Me.Top = CInt(t)
            Me.Left = CInt(l)
            Me.FormBorderStyle = FormBorderStyle.Sizable
            Me.TopMost = False
            Me.Show()
            
            ' Cursor.Show and Cursor.Hide are counted by Windows, so unmatched calls pile up. cursorState
            ' records the current state so the menu handlers only call the one that changes it.
            If cursorState = "Hide" Then Cursor.Show()
            cursorState = "Show"
        ElseIf Me.FormBorderStyle <> FormBorderStyle.None Then
            ' Setting Normal first makes the saved bounds and the later resize apply to the normal
            ' window rather than a maximized one.
            Me.WindowState = FormWindowState.Normal
            If Panel1.Visible = True Then panelShown = "YES"
            If Panel1.Visible = False Then panelShown = "NO"
            Me.Hide()
            Picture2.Visible = False
            MenuItem1.Visible = False
            MenuItem2.Visible = False
            MenuItem3.Visible = False
            MenuItem21.Visible = False
            MenuItem15.Visible = False
            Panel1.Visible = False
            FullScreen.Visible = False
            ' The bounds are saved before any change so that exit can restore them; assigning the
            ' integers to string fields converts them implicitly.
            w = Me.Width
            h = Me.Height
            t = Me.Top
            l = Me.Left
            Me.Left = 0
            Me.Top = 0
            Me.FormBorderStyle = FormBorderStyle.None
            ' The window is moved to 0,0 and sized to the primary screen, so full screen always
            ' covers the primary monitor.
            Me.Width = Screen.PrimaryScreen.Bounds.Width
            Me.Height = Screen.PrimaryScreen.Bounds.Height
            Me.Show()
            ' MenuItem40 is read only here, on entry. While it stays checked in full screen,
            ' MenuItem37 and MenuItem38 refuse to change the cursor.
            If MenuItem40.Checked = True Then
                Cursor.Hide()
                cursorState = "Hide"
            End If
        End If

    End Sub

    ''' <summary>
    ''' When MenuItem27 is checked, the form grows or shrinks by the panel width plus 50. This
    ''' matches the space MainTimer reserves beside the movie. For example, a form 800 wide with a
    ''' 200-wide panel becomes 1050, and the movie keeps its width of 800.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        On Error Resume Next
        If Panel1.Visible = False Then
            Panel1.Visible = True
            If MenuItem27.Checked = True Then
                Me.Width = Me.Width + Panel1.Width + 50
            End If
        ElseIf Panel1.Visible = True Then
            Panel1.Visible = False
            If MenuItem27.Checked = True Then
                Me.Width = Me.Width - Panel1.Width - 50
            End If
        End If
    End Sub

    ''' <summary>
    ''' Label28 receives the frames advanced since the previous tick, and both durations are derived
    ''' from it by integer division.
    ''' </summary>
    Private Sub Framespersecond_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Framespersecond.Tick

        On Error Resume Next
        ' lastFrame holds the frame seen on the previous tick, so this is the frames advanced per tick.
        Label28.Text = CStr(swf.CurrentFrame() - lastFrame)
        lastFrame = CStr(swf.CurrentFrame)
        ' For example, 600 total frames at 12 frames per tick gives 50. A rate of 0 makes the
        ' division fail, and On Error Resume Next skips the assignment.
        movieLength.Text = CStr(Int(swf.TotalFrames \ CDbl(Label28.Text)))
        ' Comparing the text with a number converts it to a number, so any result of 1 or less is
        ' shown as 0.
        If movieLength.Text <= 1 Then movieLength.Text = "0"
        If movieLength.Text = "" Then movieLength.Text = "0"
        movieLength.Text = movieLength.Text & " seconds"
        ' The time left uses only the remaining frames. For example, frame 240 of 600 at 12 per
        ' tick gives 360 \ 12 = 30.
        timeLeft.Text = CStr(Int((swf.TotalFrames - swf.CurrentFrame) \ CDbl(Label28.Text)))
        If timeLeft.Text <= 1 Then timeLeft.Text = "0"
        If timeLeft.Text = "" Then timeLeft.Text = "0"
        timeLeft.Text = timeLeft.Text & " seconds"
    End Sub

    ''' <summary>
    ''' Runs on every MainTimer tick. These first lines come before On Error Resume Next, so an
    ''' error in them is not skipped.
    ''' </summary>
    Private Sub Main_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles MainTimer.Elapsed
        ' The movie sits 28 pixels above the client area. In full screen its height is the screen
        ' height plus 30 to make up for the offset.
        swf.Top = 0 - 28
        swf.Left = 0
        If txt = "fuck" Then Me.Visible = False
        On Error Resume Next
        ' Maximum is set before Value because a TrackBar throws when Value falls outside its
        ' range.
        slider.Maximum = swf.TotalFrames
        slider.Value = swf.CurrentFrame
        Label11.Width = address.Width - 4
        Label6.Top = ListBox2.Top - Label6.Height
        Label6.Left = ListBox2.Left
        browse.Top = 16
        browse.Left = 0
        browse.Width = Me.Width
        browse.Height = Me.Height - 70
        address.Width = browse.Width - 180
        AxWebBrowser1.Width = browse.Width - 60
        AxWebBrowser1.Height = browse.Height - 175
        ' While the browser panel is open, the movie is stopped again on every tick.
        If browse.Visible = True Then
            swf.stop()
            swf.StopPlay()
        End If
        Label15.Width = Me.Width
        ' Only paths that start with "http", in any letter case, count as streams and show the
        ' info label.
        If Strings.Left(swf.Movie, 4) = "http" Then info.Visible = True
        If Strings.Left(swf.Movie, 4) <> "http" Then info.Visible = False
        ' Between 1 and 99 percent the label shows the amount received. At 0 or 100 it shows the
        ' waiting text, and at 100 the next check hides the label.
        If info.Visible = True And swf.PercentLoaded >= 1 And swf.PercentLoaded <= 99 Then
            info.Text = " Connected, Streaming; recieved " & Str(swf.PercentLoaded) & "% total."
        Else
            info.Text = " Reading stream, please wait..."
        End If
        If info.Visible = True And swf.PercentLoaded = 100 Then
            info.Visible = False
        End If
        info.Left = Me.Width - info.Width
        ' With Panel1 open, the movie leaves the panel width plus 50 free on its right.
        If Panel1.Visible = True Then swf.Width = Me.Width - Panel1.Width - 50
        If Panel1.Visible = False Then swf.Width = Me.Width
        Panel1.Left = Me.Width - Panel1.Width - 25
        ' Centres Panel1 vertically and then raises it 30 pixels. For example, a 600-high form
        ' with a 200-high panel gives 300 - 100 - 30 = 170.
        Panel1.Top = (Me.Height / 2 - Panel1.Height / 2 - 30)
        If Me.FormBorderStyle = FormBorderStyle.None Then
            swf.Height = Screen.PrimaryScreen.Bounds.Height + 30
            Label24.Visible = False
            Label21.Visible = False
        Else
            Label24.Visible = True
            Label21.Visible = True
            swf.Height = Me.Height
            ' "Focusback" acts once: when it is "YES", the form takes focus and the value is
            ' cleared, so the next tick skips this step.
            If GetSetting("Advanced Flash Player", "Settings", "Focusback") = "YES" Then
                Me.Focus()
                SaveSetting("Advanced Flash Player", "Settings", "Focusback", "")
            End If
        End If
        ' GetSetting returns "" for a missing key, and "" = Nothing is True in VB, so nothing is
        ' loaded unless a path has been queued.
        If GetSetting("AFP", "AFP", "AFP") = Nothing Then Exit Sub
        swf.BackgroundColor = -1
        swf.BGColor = 0
        swf.Base = 0
        swf.Movie = GetSetting("AFP", "AFP", "AFP")
        ' Deleting the whole section clears the queued path, so the movie is loaded once rather
        ' than on every tick.
        DeleteSetting("AFP", "AFP")
    End Sub



    ''' <summary>
    ''' Each click creates and shows a new dropper instance.
    ''' </summary>
    Private Sub MediaLibrary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MediaLibrary.Click
        ' dropper form opening code
        On Error Resume Next

        Dim a As New dropper
        a.Visible = True

    End Sub

    ''' <summary>
    ''' The colon-joined Exit Sub keeps the second If from checking the item again right after the
    ''' first If has unchecked it. The same pattern toggles the other check items.
    ''' </summary>
    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        On Error Resume Next
        If MenuItem28.Checked = True Then MenuItem28.Checked = False : Exit Sub
        If MenuItem28.Checked = False Then MenuItem28.Checked = True Else
    End Sub

    ''' <summary>
    ''' If the shell cannot open the link, a message box shows the address instead.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        On Error GoTo L0
        Process.Start("http://www.macromedia.com/go/getflashplayer")
        Exit Sub
L0:
        MsgBox("Could not initiate Internet Explorer, but please visit www.macromedia.com/go/getflashplayer", MsgBoxStyle.Critical, "Browser Link")
    End Sub

    Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click
        On Error Resume Next
        ' MenuItem34 and MenuItem35 are exclusive. After a click exactly one is checked, and
        ' Label36_MouseDown uses it to pick FrameFF or TenFF.
        If MenuItem34.Checked = True Then MenuItem34.Checked = False : MenuItem35.Checked = True : Exit Sub
        If MenuItem34.Checked = False Then MenuItem34.Checked = True : MenuItem35.Checked = False Else
    End Sub

    ''' <summary>
    ''' If the jump would reach the end, the movie rewinds first. For example, at frame 595 of 600
    ''' the condition holds, so it rewinds and then goes 10 frames past the start.
    ''' </summary>
    Private Sub TenFF_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TenFF.Elapsed
        On Error Resume Next
        If swf.CurrentFrame + 10 >= swf.TotalFrames Then swf.Rewind()
        swf.GotoFrame(swf.CurrentFrame + 10)
    End Sub

    ''' <summary>
    ''' Near the start it wraps around. For example, at frame 5, 5 - 10 &lt;= 0, so it goes to the
    ''' last frame and then moves 10 back from there.
    ''' </summary>
    Private Sub TenREW_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles TenREW.Elapsed
        On Error Resume Next
        If swf.CurrentFrame - 10 <= 0 Then swf.GotoFrame(swf.TotalFrames)
        swf.GotoFrame(swf.CurrentFrame - 10)
    End Sub

    Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click
        On Error Resume Next
        If MenuItem35.Checked = True Then MenuItem35.Checked = False : MenuItem34.Checked = True : Exit Sub
        If MenuItem35.Checked = False Then MenuItem35.Checked = True : MenuItem34.Checked = False Else
    End Sub

    ''' <summary>
    ''' Shows the cursor only if this code hid it. It refuses in full screen while MenuItem40 is
    ''' checked, so that auto-hide stays in effect.
    ''' </summary>
    Private Sub MenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem37.Click
        On Error Resume Next
        If cursorState = "Hide" Then
            If Me.FormBorderStyle = FormBorderStyle.None Then If MenuItem40.Checked = True Then Exit Sub
            Cursor.Show()
            cursorState = "Show"
        End If
    End Sub

    ''' <summary>
    ''' Mirrors MenuItem37: hides the cursor only when it is shown, with the same full-screen
    ''' exception.
    ''' </summary>
    Private Sub MenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem38.Click
        On Error Resume Next
        If cursorState = "Show" Then
            If Me.FormBorderStyle = FormBorderStyle.None Then If MenuItem40.Checked = True Then Exit Sub
            Cursor.Hide()
            cursorState = "Hide"
        End If
    End Sub

    ''' <summary>
    ''' Changing this check while already in full screen does not change the cursor, because the
    ''' flag is read only when full screen is entered.
    ''' </summary>
    Private Sub MenuItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem40.Click
        On Error Resume Next
        If MenuItem40.Checked = True Then MenuItem40.Checked = False : Exit Sub
        If MenuItem40.Checked = False Then MenuItem40.Checked = True Else
    End Sub

    ''' <summary>
    ''' Core, the start-up form, stays hidden, so closing the main window ends the program.
    ''' </summary>
    Private Sub Form1_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Application.Exit()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        On Error Resume Next
        Dim a As New about
        a.Visible = True
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        On Error Resume Next
        Dim c As New config
        c.Visible = True
    End Sub

    Private Sub MenuItem46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem46.Click
        On Error Resume Next
        Dim c As New Confirm
        c.Visible = True

    End Sub

    ''' <summary>
    ''' The first tick shortens the interval to 5 ms. At 0.2 per step, going from 0 to fully opaque
    ''' takes five ticks, and then the timer stops itself.
    ''' </summary>
    Private Sub fadein_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fadein.Tick
        On Error Resume Next
        fadein.Interval = 5
        Me.Opacity = Me.Opacity + 0.2
        If Me.Opacity >= 1 Then fadein.Stop()
    End Sub

    ''' <summary>
    ''' MenuItem27 is only a flag, read by MenuItem5_Click and Label12_Click when they resize the
    ''' form for Panel1.
    ''' </summary>
    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        On Error Resume Next
        If MenuItem27.Checked = True Then MenuItem27.Checked = False : Exit Sub
        If MenuItem27.Checked = False Then MenuItem27.Checked = True Else
    End Sub

    ''' <summary>
    ''' Keeps TopMost in step with the checkmark in both directions.
    ''' </summary>
    Private Sub MenuItem48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem48.Click
        On Error Resume Next
        If MenuItem48.Checked = True Then MenuItem48.Checked = False : Me.TopMost = False : Exit Sub
        If MenuItem48.Checked = False Then
            MenuItem48.Checked = True : Me.TopMost = True
        Else
        End If
    End Sub

    ''' <summary>
    ''' Shows the open-options panel; openFile_Click and openStream_Click hide it again.
    ''' </summary>
    Private Sub Command8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command8.Click
        Openopt.Visible = True
    End Sub

    ''' <summary>
    ''' Hides Panel1 and shrinks the form by the same amount that MenuItem5_Click adds when
    ''' MenuItem27 is checked.
    ''' </summary>
    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Panel1.Visible = False
        If MenuItem27.Checked = True Then Me.Width = Me.Width - Panel1.Width - 50
    End Sub

    Private Sub Label27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label27.Click
        On Error Resume Next
        FullScreen_Click(FullScreen, e)
    End Sub

    Private Sub Label31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        swf.Rewind()
        swf.stop()
    End Sub

    ''' <summary>
    ''' MenuItem34 selects per-frame stepping through FrameFF, and MenuItem35 selects 10-frame jumps
    ''' through TenFF, both every 10 ms.
    ''' </summary>
    Private Sub Label36_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label36.MouseDown
        On Error Resume Next
        If MenuItem34.Checked = True Then FrameFF.Interval = 10 : FrameFF.Enabled = True
        If MenuItem35.Checked = True Then TenFF.Interval = 10 : TenFF.Enabled = True
    End Sub

    ''' <summary>
    ''' Letting go of Label36 ends fast forward in either mode.
    ''' </summary>
    Private Sub Label36_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label36.MouseUp
        On Error Resume Next
        FrameFF.Enabled = False
        TenFF.Enabled = False
    End Sub

    ''' <summary>
    ''' Each tick advances the movie one frame.
    ''' </summary>
    Private Sub FrameFF_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrameFF.Tick
        On Error Resume Next
        swf.Forward()
    End Sub

    ''' <summary>
    ''' Rewinds 10 frames a tick while Label37 is held, as Label36 fast forwards.
    ''' </summary>
    Private Sub Label37_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label37.MouseDown
        On Error Resume Next
        TenREW.Interval = 10 : TenREW.Enabled = True
    End Sub

    Private Sub Label37_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label37.MouseUp
        On Error Resume Next
        TenREW.Enabled = False
    End Sub

    ''' <summary>
    ''' Toggles between play and pause. The stepper timer is turned off in both branches.
    ''' </summary>
    Private Sub command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles command1.Click
        On Error Resume Next
        If swf.Playing = True Then swf.stop() : stepper.Enabled = False : Exit Sub
        If swf.Playing = False Then swf.Play() : stepper.Enabled = False Else
    End Sub

    ''' <summary>
    ''' Any error jumps to runexe, which only ends the handler.
    ''' </summary>
    Private Sub openFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles openFile.Click
        Openopt.Visible = False
        Dim a As String
        On Error GoTo runexe
        ' The current movie is unloaded before the dialog opens, so cancelling the dialog leaves
        ' the player empty.
        swf.Movie = ""
        swf.BGColor = 0
        With cdi
            .Title = version & " -- Open a file"
            .Filter = "All Compatible Files (*.swf, *.jpg, *.jpeg)|*.jpg;*.swf;*.exe;*.jpeg|Macromedia swf (*.swf)|*.swf|JPEG Files (*.jpg, *.jpeg)|*.jpg;*.jpeg|All Files (*.*)|*.*"
            ' A cancelled dialog keeps the last file name, so only OK goes on.
            If .ShowDialog() <> DialogResult.OK Then Exit Sub
            If Len(.FileName) = 0 Then Exit Sub
            a = .FileName
            If a = swf.Movie Then Exit Sub
        End With
        txt = a
        swf.Play()
        swf.BackgroundColor = -1
        swf.BGColor = 0
        swf.Base = 0
        swf.Movie = a
        ' The last four characters decide the action, in any letter case, so "MOVIE.EXE" is also
        ' started as a separate process after being handed to the control.
        Select Case Strings.Right(a, 4)
            Case ".exe"
                Process.Start(a)
        End Select
runexe:
    End Sub

    Private Sub Panel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.Click
        On Error Resume Next
        Openopt.Visible = False

    End Sub

    Private Sub openStream_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles openStream.Click
        On Error Resume Next
        Openopt.Visible = False
        Dim a As New choosestream
        a.Visible = True
    End Sub

    ''' <summary>
    ''' Moving the mouse over Panel1 starts hideOpenopt.
    ''' </summary>
    Private Sub Panel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseMove
        On Error Resume Next
        hideOpenopt.Start()
    End Sub

    ''' <summary>
    ''' Reuses openStream_Click, which ignores its arguments.
    ''' </summary>
    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        On Error Resume Next
        openStream_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Reuses openFile_Click, which ignores its arguments.
    ''' </summary>
    Private Sub MenuItem50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem50.Click
        On Error Resume Next
        openFile_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Acts only while the browser is open. It saves the current page in oldbrowsed, sends the
    ''' browser to its fixed start page, hides the panel, restyles the two tab labels and resumes
    ''' the movie.
    ''' </summary>
    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click
        On Error Resume Next
        If browse.Visible = True Then oldbrowsed = AxWebBrowser1.LocationURL : AxWebBrowser1.Navigate("http://www.obravik.co.uk/landing.htm") : address.Text = "http://www.obravik.co.uk/landing.htm" Else Exit Sub
        browse.Visible = False
        Label21.ForeColor = Color.White
        Label24.ForeColor = Color.Black

        Label21.BackColor = Color.SteelBlue
        Label24.BackColor = Color.Transparent
        swf.Play()

    End Sub

    ''' <summary>
    ''' Opens the browser panel on the page saved by Label21_Click, or on the fixed start page if no
    ''' page has been saved yet.
    ''' </summary>
    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click
        On Error Resume Next
        If browse.Visible = True Then Exit Sub
        browse.Visible = True
        browse.Top = 16
        If oldbrowsed <> "" Then AxWebBrowser1.Navigate(oldbrowsed) : address.Text = oldbrowsed Else AxWebBrowser1.Navigate("http://www.obravik.co.uk/landing.htm") : address.Text = "http://www.obravik.co.uk/landing.htm"
        Label21.BackColor = Color.Transparent
        Label24.BackColor = Color.SteelBlue
        Label21.ForeColor = Color.Black
        Label24.ForeColor = Color.White

    End Sub

    ''' <summary>
    ''' The selection is not loaded here. Writing it to the "AFP" setting queues it, and the next
    ''' Main_Elapsed tick loads it and deletes the setting. The rest of the handler switches back to
    ''' the movie tab as Label21_Click does.
    ''' </summary>
    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        On Error Resume Next
        swf.Play()
        swf.BackgroundColor = -1
        swf.BGColor = 0
        swf.Base = 0
        SaveSetting("AFP", "AFP", "AFP", ListBox2.SelectedItem)
        browse.Visible = False
        Label21.BackColor = Color.SteelBlue
        Label24.BackColor = Color.Transparent
        Label21.ForeColor = Color.White
        Label24.ForeColor = Color.Black
        oldbrowsed = AxWebBrowser1.LocationURL : AxWebBrowser1.Navigate("http://www.obravik.co.uk/landing.htm") : address.Text = "http://www.obravik.co.uk/landing.htm"
    End Sub

#End Region


End Class

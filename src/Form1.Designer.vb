Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        version = "Advanced Flash Player"
        ' The cursor shows at the start, so Hide cursor has a state to change.
        cursorState = "Show"
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem50 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MediaLibrary As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem46 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem37 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem38 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MainTimer As System.Timers.Timer
    Friend WithEvents Framespersecond As System.Windows.Forms.Timer
    Friend WithEvents TenREW As System.Timers.Timer
    Friend WithEvents command1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents lblFps As System.Windows.Forms.Label
    Friend WithEvents lblLength As System.Windows.Forms.Label
    Friend WithEvents lblLeft As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Command8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents GoButton As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem50 = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.MediaLibrary = New System.Windows.Forms.MenuItem
        Me.MenuItem46 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.FullScreen = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.MenuItem48 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem37 = New System.Windows.Forms.MenuItem
        Me.MenuItem38 = New System.Windows.Forms.MenuItem
        Me.MenuItem40 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem34 = New System.Windows.Forms.MenuItem
        Me.MenuItem35 = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MainTimer = New System.Timers.Timer
        Me.Framespersecond = New System.Windows.Forms.Timer(Me.components)
        Me.fadein = New System.Windows.Forms.Timer(Me.components)
        Me.stepper = New System.Windows.Forms.Timer(Me.components)
        Me.FrameFF = New System.Windows.Forms.Timer(Me.components)
        Me.TenFF = New System.Timers.Timer
        Me.TenREW = New System.Timers.Timer
        Me.hideOpenopt = New System.Timers.Timer
        Me.hideHint = New System.Timers.Timer
        Me.Redraw = New System.Timers.Timer
        Me.cdi = New System.Windows.Forms.OpenFileDialog
        Me.swf = New AxShockwaveFlashObjects.AxShockwaveFlash
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.info = New System.Windows.Forms.Label
        Me.Picture2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.command1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.slider = New System.Windows.Forms.TrackBar
        Me.lblFps = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblLength = New System.Windows.Forms.Label
        Me.movieLength = New System.Windows.Forms.Label
        Me.lblLeft = New System.Windows.Forms.Label
        Me.timeLeft = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Command8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Openopt = New System.Windows.Forms.Panel
        Me.openFile = New System.Windows.Forms.Label
        Me.openStream = New System.Windows.Forms.Label
        Me.browse = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.address = New System.Windows.Forms.TextBox
        Me.GoButton = New System.Windows.Forms.Button
        Me.AxWebBrowser1 = New AxSHDocVw.AxWebBrowser
        Me.Label6 = New System.Windows.Forms.Label
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.loadedPage = New System.Windows.Forms.TextBox
        Me.lastLink = New System.Windows.Forms.TextBox
        CType(Me.MainTimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenFF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TenREW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hideOpenopt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hideHint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Redraw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.slider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Label15.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Openopt.SuspendLayout()
        Me.browse.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem3, Me.MenuItem21, Me.MenuItem15})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem50, Me.MenuItem24, Me.MediaLibrary, Me.MenuItem46})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItem50
        '
        Me.MenuItem50.Index = 0
        Me.MenuItem50.Text = "Open file..."
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 1
        Me.MenuItem24.Text = "Open stream..."
        '
        'MediaLibrary
        '
        Me.MediaLibrary.Index = 2
        Me.MediaLibrary.Text = "Media library"
        '
        'MenuItem46
        '
        Me.MenuItem46.Index = 3
        Me.MenuItem46.Text = "Exit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.FullScreen, Me.MenuItem5, Me.MenuItem27, Me.MenuItem48, Me.MenuItem13})
        Me.MenuItem2.Text = "&View"
        '
        'FullScreen
        '
        Me.FullScreen.Index = 0
        Me.FullScreen.Shortcut = System.Windows.Forms.Shortcut.F11
        Me.FullScreen.Text = "Full screen"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.Text = "Controls panel"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 2
        Me.MenuItem27.Text = "Resize window with panel"
        '
        'MenuItem48
        '
        Me.MenuItem48.Index = 3
        Me.MenuItem48.Text = "Always on top"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 4
        Me.MenuItem13.Text = "Settings..."
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem37, Me.MenuItem38, Me.MenuItem40})
        Me.MenuItem3.Text = "&Cursor"
        '
        'MenuItem37
        '
        Me.MenuItem37.Index = 0
        Me.MenuItem37.Text = "Show cursor"
        '
        'MenuItem38
        '
        Me.MenuItem38.Index = 1
        Me.MenuItem38.Text = "Hide cursor"
        '
        'MenuItem40
        '
        Me.MenuItem40.Index = 2
        Me.MenuItem40.Text = "Hide cursor in full screen"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 3
        Me.MenuItem21.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem34, Me.MenuItem35, Me.MenuItem28})
        Me.MenuItem21.Text = "&Playback"
        '
        'MenuItem34
        '
        Me.MenuItem34.Checked = True
        Me.MenuItem34.Index = 0
        Me.MenuItem34.RadioCheck = True
        Me.MenuItem34.Text = "Fast forward frame by frame"
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 1
        Me.MenuItem35.RadioCheck = True
        Me.MenuItem35.Text = "Fast forward ten frames at a time"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 2
        Me.MenuItem28.Text = "Extra option"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 4
        Me.MenuItem15.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem8, Me.MenuItem12})
        Me.MenuItem15.Text = "&Help"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 0
        Me.MenuItem8.Text = "Get Flash Player"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 1
        Me.MenuItem12.Text = "About"
        '
        'MainTimer
        '
        Me.MainTimer.Enabled = True
        Me.MainTimer.Interval = 100
        Me.MainTimer.SynchronizingObject = Me
        '
        'Framespersecond
        '
        Me.Framespersecond.Enabled = True
        Me.Framespersecond.Interval = 1000
        '
        'fadein
        '
        Me.fadein.Enabled = True
        Me.fadein.Interval = 50
        '
        'stepper
        '
        Me.stepper.Interval = 250
        '
        'FrameFF
        '
        Me.FrameFF.Interval = 10
        '
        'TenFF
        '
        Me.TenFF.Interval = 10
        Me.TenFF.SynchronizingObject = Me
        '
        'TenREW
        '
        Me.TenREW.Interval = 10
        Me.TenREW.SynchronizingObject = Me
        '
        'hideOpenopt
        '
        Me.hideOpenopt.Interval = 3000
        Me.hideOpenopt.SynchronizingObject = Me
        '
        'hideHint
        '
        Me.hideHint.Enabled = True
        Me.hideHint.Interval = 5000
        Me.hideHint.SynchronizingObject = Me
        '
        'Redraw
        '
        Me.Redraw.Enabled = True
        Me.Redraw.Interval = 100
        Me.Redraw.SynchronizingObject = Me
        '
        'swf
        '
        Me.swf.Location = New System.Drawing.Point(0, -28)
        Me.swf.Name = "swf"
        Me.swf.Size = New System.Drawing.Size(558, 616)
        Me.swf.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label15.Controls.Add(Me.Label24)
        Me.Label15.Controls.Add(Me.Label21)
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(0, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(800, 16)
        Me.Label15.TabIndex = 1
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.SteelBlue
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(16, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 16)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "player"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(84, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 16)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "browser"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'info
        '
        Me.info.BackColor = System.Drawing.Color.SteelBlue
        Me.info.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.info.ForeColor = System.Drawing.Color.White
        Me.info.Location = New System.Drawing.Point(500, 0)
        Me.info.Name = "info"
        Me.info.Size = New System.Drawing.Size(300, 16)
        Me.info.TabIndex = 2
        Me.info.Text = " Reading stream, please wait..."
        Me.info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.info.Visible = False
        '
        'Picture2
        '
        Me.Picture2.BackColor = System.Drawing.Color.MidnightBlue
        Me.Picture2.Location = New System.Drawing.Point(4, 4)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(8, 8)
        Me.Picture2.TabIndex = 3
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Openopt)
        Me.Panel1.Controls.Add(Me.command1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.slider)
        Me.Panel1.Controls.Add(Me.lblFps)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.lblLength)
        Me.Panel1.Controls.Add(Me.movieLength)
        Me.Panel1.Controls.Add(Me.lblLeft)
        Me.Panel1.Controls.Add(Me.timeLeft)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Command8)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(583, 96)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 352)
        Me.Panel1.TabIndex = 4
        '
        'command1
        '
        Me.command1.BackColor = System.Drawing.Color.Gainsboro
        Me.command1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.command1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.command1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.command1.ForeColor = System.Drawing.Color.Black
        Me.command1.Location = New System.Drawing.Point(6, 8)
        Me.command1.Name = "command1"
        Me.command1.Size = New System.Drawing.Size(186, 26)
        Me.command1.TabIndex = 0
        Me.command1.Text = "Play/Pause"
        Me.command1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Gainsboro
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(6, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 24)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Stop"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(101, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 24)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Step"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gainsboro
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(6, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 24)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "< Frame"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Gainsboro
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(101, 66)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 24)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Frame >"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Gainsboro
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(6, 94)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(91, 24)
        Me.Label37.TabIndex = 5
        Me.Label37.Text = "Rewind"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Gainsboro
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(101, 94)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(91, 24)
        Me.Label36.TabIndex = 6
        Me.Label36.Text = "Fast forward"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'slider
        '
        Me.slider.BackColor = System.Drawing.Color.LightSteelBlue
        Me.slider.Location = New System.Drawing.Point(6, 124)
        Me.slider.Name = "slider"
        Me.slider.Size = New System.Drawing.Size(186, 45)
        Me.slider.TabIndex = 7
        Me.slider.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'lblFps
        '
        Me.lblFps.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblFps.Location = New System.Drawing.Point(6, 172)
        Me.lblFps.Name = "lblFps"
        Me.lblFps.Size = New System.Drawing.Size(100, 16)
        Me.lblFps.TabIndex = 8
        Me.lblFps.Text = "Frames/sec:"
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(106, 172)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(86, 16)
        Me.Label28.TabIndex = 9
        Me.Label28.Text = "0"
        '
        'lblLength
        '
        Me.lblLength.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblLength.Location = New System.Drawing.Point(6, 190)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.Size = New System.Drawing.Size(100, 16)
        Me.lblLength.TabIndex = 10
        Me.lblLength.Text = "Length:"
        '
        'movieLength
        '
        Me.movieLength.ForeColor = System.Drawing.Color.Black
        Me.movieLength.Location = New System.Drawing.Point(106, 190)
        Me.movieLength.Name = "movieLength"
        Me.movieLength.Size = New System.Drawing.Size(86, 16)
        Me.movieLength.TabIndex = 11
        Me.movieLength.Text = "0 seconds"
        '
        'lblLeft
        '
        Me.lblLeft.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblLeft.Location = New System.Drawing.Point(6, 208)
        Me.lblLeft.Name = "lblLeft"
        Me.lblLeft.Size = New System.Drawing.Size(100, 16)
        Me.lblLeft.TabIndex = 12
        Me.lblLeft.Text = "Time left:"
        '
        'timeLeft
        '
        Me.timeLeft.ForeColor = System.Drawing.Color.Black
        Me.timeLeft.Location = New System.Drawing.Point(106, 208)
        Me.timeLeft.Name = "timeLeft"
        Me.timeLeft.Size = New System.Drawing.Size(86, 16)
        Me.timeLeft.TabIndex = 13
        Me.timeLeft.Text = "0 seconds"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Gainsboro
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(6, 234)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(186, 24)
        Me.Label27.TabIndex = 14
        Me.Label27.Text = "Full screen"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.Color.Gainsboro
        Me.Command8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Command8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Command8.ForeColor = System.Drawing.Color.Black
        Me.Command8.Location = New System.Drawing.Point(6, 262)
        Me.Command8.Name = "Command8"
        Me.Command8.Size = New System.Drawing.Size(91, 24)
        Me.Command8.TabIndex = 15
        Me.Command8.Text = "Open"
        Me.Command8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Gainsboro
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(101, 262)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(91, 24)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Browser"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Openopt
        '
        Me.Openopt.BackColor = System.Drawing.Color.SteelBlue
        Me.Openopt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Openopt.Controls.Add(Me.openFile)
        Me.Openopt.Controls.Add(Me.openStream)
        Me.Openopt.Location = New System.Drawing.Point(6, 290)
        Me.Openopt.Name = "Openopt"
        Me.Openopt.Size = New System.Drawing.Size(186, 54)
        Me.Openopt.TabIndex = 17
        Me.Openopt.Visible = False
        '
        'openFile
        '
        Me.openFile.BackColor = System.Drawing.Color.LightGray
        Me.openFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.openFile.ForeColor = System.Drawing.Color.Black
        Me.openFile.Location = New System.Drawing.Point(2, 2)
        Me.openFile.Name = "openFile"
        Me.openFile.Size = New System.Drawing.Size(180, 23)
        Me.openFile.TabIndex = 0
        Me.openFile.Text = "Open file"
        Me.openFile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'openStream
        '
        Me.openStream.BackColor = System.Drawing.Color.LightGray
        Me.openStream.Cursor = System.Windows.Forms.Cursors.Hand
        Me.openStream.ForeColor = System.Drawing.Color.Black
        Me.openStream.Location = New System.Drawing.Point(2, 27)
        Me.openStream.Name = "openStream"
        Me.openStream.Size = New System.Drawing.Size(180, 23)
        Me.openStream.TabIndex = 1
        Me.openStream.Text = "Open stream"
        Me.openStream.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'browse
        '
        Me.browse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.browse.Controls.Add(Me.Label12)
        Me.browse.Controls.Add(Me.Label14)
        Me.browse.Controls.Add(Me.Label31)
        Me.browse.Controls.Add(Me.Label32)
        Me.browse.Controls.Add(Me.Label30)
        Me.browse.Controls.Add(Me.Label33)
        Me.browse.Controls.Add(Me.Label11)
        Me.browse.Controls.Add(Me.address)
        Me.browse.Controls.Add(Me.GoButton)
        Me.browse.Controls.Add(Me.AxWebBrowser1)
        Me.browse.Controls.Add(Me.Label6)
        Me.browse.Controls.Add(Me.ListBox2)
        Me.browse.Controls.Add(Me.ListBox1)
        Me.browse.Controls.Add(Me.loadedPage)
        Me.browse.Controls.Add(Me.lastLink)
        Me.browse.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.browse.Location = New System.Drawing.Point(0, 16)
        Me.browse.Name = "browse"
        Me.browse.Size = New System.Drawing.Size(800, 490)
        Me.browse.TabIndex = 5
        Me.browse.Visible = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(8, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 20)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Back"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(72, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 20)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Forward"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(146, 6)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(70, 20)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "Refresh"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(220, 6)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(56, 20)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "Stop"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(280, 6)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(64, 20)
        Me.Label30.TabIndex = 4
        Me.Label30.Text = "Google"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.SteelBlue
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(348, 6)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(120, 20)
        Me.Label33.TabIndex = 5
        Me.Label33.Text = "Back to player"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Location = New System.Drawing.Point(10, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(616, 16)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Type an address and press Enter"
        '
        'address
        '
        Me.address.Location = New System.Drawing.Point(8, 50)
        Me.address.Name = "address"
        Me.address.Size = New System.Drawing.Size(620, 21)
        Me.address.TabIndex = 7
        Me.address.Text = ""
        '
        'GoButton
        '
        Me.GoButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GoButton.BackColor = System.Drawing.Color.Gainsboro
        Me.GoButton.ForeColor = System.Drawing.Color.Black
        Me.GoButton.Location = New System.Drawing.Point(636, 48)
        Me.GoButton.Name = "GoButton"
        Me.GoButton.Size = New System.Drawing.Size(56, 24)
        Me.GoButton.TabIndex = 8
        Me.GoButton.Text = "Go"
        '
        'AxWebBrowser1
        '
        Me.AxWebBrowser1.BackColor = System.Drawing.Color.White
        Me.AxWebBrowser1.Location = New System.Drawing.Point(8, 80)
        Me.AxWebBrowser1.Name = "AxWebBrowser1"
        Me.AxWebBrowser1.Size = New System.Drawing.Size(740, 315)
        Me.AxWebBrowser1.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(8, 402)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(380, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Flash movies on this page - double-click to play"
        '
        'ListBox2
        '
        Me.ListBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListBox2.BackColor = System.Drawing.Color.White
        Me.ListBox2.ForeColor = System.Drawing.Color.Navy
        Me.ListBox2.HorizontalScrollbar = True
        Me.ListBox2.IntegralHeight = False
        Me.ListBox2.Location = New System.Drawing.Point(8, 418)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(380, 56)
        Me.ListBox2.TabIndex = 11
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox1.BackColor = System.Drawing.Color.White
        Me.ListBox1.ForeColor = System.Drawing.Color.DimGray
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.IntegralHeight = False
        Me.ListBox1.Location = New System.Drawing.Point(396, 418)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(352, 56)
        Me.ListBox1.TabIndex = 12
        '
        'loadedPage
        '
        Me.loadedPage.Location = New System.Drawing.Point(700, 6)
        Me.loadedPage.Name = "loadedPage"
        Me.loadedPage.Size = New System.Drawing.Size(20, 21)
        Me.loadedPage.TabIndex = 13
        Me.loadedPage.Text = ""
        Me.loadedPage.Visible = False
        '
        'lastLink
        '
        Me.lastLink.Location = New System.Drawing.Point(724, 6)
        Me.lastLink.Name = "lastLink"
        Me.lastLink.Size = New System.Drawing.Size(20, 21)
        Me.lastLink.TabIndex = 14
        Me.lastLink.Text = ""
        Me.lastLink.Visible = False
        '
        'cdi
        '
        Me.cdi.RestoreDirectory = True
        '
        'Form1
        '
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.info)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.browse)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.swf)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Opacity = 0
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Advanced Flash Player"
        CType(Me.MainTimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TenREW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hideOpenopt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hideHint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Redraw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.slider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Label15.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Openopt.ResumeLayout(False)
        Me.browse.ResumeLayout(False)
        Me.browse.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class

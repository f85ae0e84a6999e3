''' <summary>
''' Settings dialog with a browser row and four compiler rows, each with a check box, label,
''' path box and Open button. Only the Check1 and Check4 rows start enabled.
''' </summary>
Public Class config
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' frmStyle.get_style() must stay after InitializeComponent, because before that call every
    ''' control field is still Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        frmStyle.cfg = Me
        ' frmStyle.cfg is pointed at this form before get_style runs, so anything get_style
        ' reaches through frmStyle.cfg refers to this instance.
        frmStyle.get_style()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' save_cfg runs only on an explicit dispose, while the controls still exist. Moving it
        ' below MyBase.Dispose would run it after they are torn down.
        If disposing Then
            ' Errors inside save_cfg are swallowed by its On Error Resume Next, so a failed save
            ' does not stop the rest of disposal.
            Me.save_cfg()
            If Not (me.components Is Nothing) Then
                me.components.Dispose()
            End If
        End If
        ' This base call runs whether disposing is True or False. Only the save and the component
        ' cleanup above are limited to an explicit dispose.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Check1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Row N pairs CheckN and LabelN with Text(N+6) and Command(N+7). For example, row 1 is
    ''' Check1, Label1, Text7 and Command8.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Text7 As System.Windows.Forms.TextBox
    Friend WithEvents Command8 As System.Windows.Forms.Button
    Friend WithEvents Check2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Text8 As System.Windows.Forms.TextBox
    Friend WithEvents Command9 As System.Windows.Forms.Button
    Friend WithEvents Check3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Text9 As System.Windows.Forms.TextBox
    Friend WithEvents Command10 As System.Windows.Forms.Button
    Friend WithEvents Check4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Text10 As System.Windows.Forms.TextBox
    Friend WithEvents Command11 As System.Windows.Forms.Button
    Friend WithEvents Check5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Text11 As System.Windows.Forms.TextBox
    Friend WithEvents Command12 As System.Windows.Forms.Button
    ''' <summary>
    ''' Command7 (OK) and Command13 (Help) are outside that row numbering.
    ''' </summary>
    Friend WithEvents Command7 As System.Windows.Forms.Button
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents Command13 As System.Windows.Forms.Button
    ''' <summary>
    ''' There are five Beveler frames, one behind each row's check box, at y 16, 112, 208, 312 and
    ''' 408. No Beveler2 exists.
    ''' </summary>
    Friend WithEvents Beveler1 As Beveler.Beveler
    Friend WithEvents Beveler3 As Beveler.Beveler
    Friend WithEvents Beveler4 As Beveler.Beveler
    Friend WithEvents Beveler5 As Beveler.Beveler
    Friend WithEvents Beveler6 As Beveler.Beveler
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Check1 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Text7 = New System.Windows.Forms.TextBox
        Me.Command8 = New System.Windows.Forms.Button
        Me.Check2 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Text8 = New System.Windows.Forms.TextBox
        Me.Command9 = New System.Windows.Forms.Button
        Me.Check3 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Text9 = New System.Windows.Forms.TextBox
        Me.Command10 = New System.Windows.Forms.Button
        Me.Check4 = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Text10 = New System.Windows.Forms.TextBox
        Me.Command11 = New System.Windows.Forms.Button
        Me.Check5 = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Text11 = New System.Windows.Forms.TextBox
        Me.Command12 = New System.Windows.Forms.Button
        Me.Command7 = New System.Windows.Forms.Button
        Me.Picture1 = New System.Windows.Forms.PictureBox
        Me.Command13 = New System.Windows.Forms.Button
        Me.Beveler1 = New Beveler.Beveler
        Me.Beveler3 = New Beveler.Beveler
        Me.Beveler4 = New Beveler.Beveler
        Me.Beveler5 = New Beveler.Beveler
        Me.Beveler6 = New Beveler.Beveler
        Me.SuspendLayout()
        '
        'Check1
        '
        Me.Check1.Location = New System.Drawing.Point(32, 32)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(256, 16)
        Me.Check1.TabIndex = 0
        Me.Check1.Text = "Use Internet Explorer instead of Mozilla"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(32, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(528, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Specify the path to a different browser to use it instead of Mozilla"
        '
        'Text7
        '
        Me.Text7.Location = New System.Drawing.Point(32, 72)
        Me.Text7.Name = "Text7"
        Me.Text7.Size = New System.Drawing.Size(472, 20)
        Me.Text7.TabIndex = 5
        Me.Text7.Text = ""
        '
        'Command8
        '
        Me.Command8.Location = New System.Drawing.Point(512, 72)
        Me.Command8.Name = "Command8"
        Me.Command8.Size = New System.Drawing.Size(43, 20)
        Me.Command8.TabIndex = 6
        Me.Command8.Text = "Open"
        '
        'Check2
        '
        Me.Check2.Enabled = False
        Me.Check2.Location = New System.Drawing.Point(32, 128)
        Me.Check2.Name = "Check2"
        Me.Check2.Size = New System.Drawing.Size(256, 16)
        Me.Check2.TabIndex = 7
        Me.Check2.Text = "Use Open Watcom C compiler by default"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(32, 152)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(528, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Specify the path to a different browser to use it instead of Mozilla"
        '
        'Text8
        '
        Me.Text8.Enabled = False
        Me.Text8.Location = New System.Drawing.Point(32, 168)
        Me.Text8.Name = "Text8"
        Me.Text8.Size = New System.Drawing.Size(472, 20)
        Me.Text8.TabIndex = 9
        Me.Text8.Text = ""
        '
        'Command9
        '
        Me.Command9.Enabled = False
        Me.Command9.Location = New System.Drawing.Point(512, 168)
        Me.Command9.Name = "Command9"
        Me.Command9.Size = New System.Drawing.Size(43, 20)
        Me.Command9.TabIndex = 10
        Me.Command9.Text = "Open"
        '
        'Check3
        '
        Me.Check3.Enabled = False
        Me.Check3.Location = New System.Drawing.Point(32, 224)
        Me.Check3.Name = "Check3"
        Me.Check3.Size = New System.Drawing.Size(256, 16)
        Me.Check3.TabIndex = 11
        Me.Check3.Text = "Use Digital Mars compile by default"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(32, 248)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(528, 16)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Specify the path to a different browser to use it instead of Mozilla"
        '
        'Text9
        '
        Me.Text9.Enabled = False
        Me.Text9.Location = New System.Drawing.Point(32, 264)
        Me.Text9.Name = "Text9"
        Me.Text9.Size = New System.Drawing.Size(472, 20)
        Me.Text9.TabIndex = 13
        Me.Text9.Text = ""
        '
        'Command10
        '
        Me.Command10.Enabled = False
        Me.Command10.Location = New System.Drawing.Point(512, 264)
        Me.Command10.Name = "Command10"
        Me.Command10.Size = New System.Drawing.Size(43, 20)
        Me.Command10.TabIndex = 14
        Me.Command10.Text = "Open"
        '
        'Check4
        '
        Me.Check4.Location = New System.Drawing.Point(32, 328)
        Me.Check4.Name = "Check4"
        Me.Check4.Size = New System.Drawing.Size(256, 16)
        Me.Check4.TabIndex = 15
        Me.Check4.Text = "Use Small-C Compiler by default"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(32, 352)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(528, 16)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Specify the path to a different browser to use it instead of Mozilla"
        '
        'Text10
        '
        Me.Text10.Location = New System.Drawing.Point(32, 368)
        Me.Text10.Name = "Text10"
        Me.Text10.Size = New System.Drawing.Size(472, 20)
        Me.Text10.TabIndex = 17
        Me.Text10.Text = ""
        '
        'Command11
        '
        Me.Command11.Location = New System.Drawing.Point(512, 368)
        Me.Command11.Name = "Command11"
        Me.Command11.Size = New System.Drawing.Size(43, 20)
        Me.Command11.TabIndex = 18
        Me.Command11.Text = "Open"
        '
        'Check5
        '
        Me.Check5.Enabled = False
        Me.Check5.Location = New System.Drawing.Point(32, 424)
        Me.Check5.Name = "Check5"
        Me.Check5.Size = New System.Drawing.Size(256, 16)
        Me.Check5.TabIndex = 19
        Me.Check5.Text = "Use DarkGDK Console Fork by default"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Enabled = False
        Me.Label5.Location = New System.Drawing.Point(32, 448)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(528, 16)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Specify the path to a different browser to use it instead of Mozilla"
        '
        'Text11
        '
        Me.Text11.Enabled = False
        Me.Text11.Location = New System.Drawing.Point(32, 464)
        Me.Text11.Name = "Text11"
        Me.Text11.Size = New System.Drawing.Size(472, 20)
        Me.Text11.TabIndex = 21
        Me.Text11.Text = ""
        '
        'Command12
        '
        Me.Command12.Enabled = False
        Me.Command12.Location = New System.Drawing.Point(512, 464)
        Me.Command12.Name = "Command12"
        Me.Command12.Size = New System.Drawing.Size(43, 20)
        Me.Command12.TabIndex = 22
        Me.Command12.Text = "Open"
        '
        'Command7
        '
        Me.Command7.Location = New System.Drawing.Point(488, 520)
        Me.Command7.Name = "Command7"
        Me.Command7.Size = New System.Drawing.Size(76, 20)
        Me.Command7.TabIndex = 23
        Me.Command7.Text = "OK"
        '
        'Picture1
        '
        Me.Picture1.Image = New System.Drawing.Bitmap(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "config.bmp"))
        Me.Picture1.Location = New System.Drawing.Point(32, 496)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(435, 40)
        Me.Picture1.TabIndex = 24
        Me.Picture1.TabStop = False
        '
        'Command13
        '
        Me.Command13.Location = New System.Drawing.Point(488, 544)
        Me.Command13.Name = "Command13"
        Me.Command13.Size = New System.Drawing.Size(76, 20)
        Me.Command13.TabIndex = 25
        Me.Command13.Text = "Help"
        '
        'Beveler1
        '
        Me.Beveler1.BorderColor = System.Drawing.Color.LightGray
        Me.Beveler1.ContainerMode = True
        Me.Beveler1.HighlightColor = System.Drawing.Color.Gray
        Me.Beveler1.Location = New System.Drawing.Point(24, 16)
        Me.Beveler1.Name = "Beveler1"
        Me.Beveler1.Radius = 4
        Me.Beveler1.ShadowColor = System.Drawing.Color.DarkGray
        Me.Beveler1.Size = New System.Drawing.Size(224, 64)
        Me.Beveler1.TabIndex = 26
        Me.Beveler1.Type = Beveler.Beveler.BorderType.Pressed
        '
        'Beveler3
        '
        Me.Beveler3.BorderColor = System.Drawing.Color.LightGray
        Me.Beveler3.ContainerMode = True
        Me.Beveler3.HighlightColor = System.Drawing.Color.Gray
        Me.Beveler3.Location = New System.Drawing.Point(24, 112)
        Me.Beveler3.Name = "Beveler3"
        Me.Beveler3.Radius = 4
        Me.Beveler3.ShadowColor = System.Drawing.Color.DarkGray
        Me.Beveler3.Size = New System.Drawing.Size(224, 64)
        Me.Beveler3.TabIndex = 27
        Me.Beveler3.Type = Beveler.Beveler.BorderType.Pressed
        '
        'Beveler4
        '
        Me.Beveler4.BorderColor = System.Drawing.Color.LightGray
        Me.Beveler4.ContainerMode = True
        Me.Beveler4.HighlightColor = System.Drawing.Color.Gray
        Me.Beveler4.Location = New System.Drawing.Point(24, 208)
        Me.Beveler4.Name = "Beveler4"
        Me.Beveler4.Radius = 4
        Me.Beveler4.ShadowColor = System.Drawing.Color.DarkGray
        Me.Beveler4.Size = New System.Drawing.Size(224, 64)
        Me.Beveler4.TabIndex = 28
        Me.Beveler4.Type = Beveler.Beveler.BorderType.Pressed
        '
        'Beveler5
        '
        Me.Beveler5.BorderColor = System.Drawing.Color.LightGray
        Me.Beveler5.ContainerMode = True
        Me.Beveler5.HighlightColor = System.Drawing.Color.Gray
        Me.Beveler5.Location = New System.Drawing.Point(24, 312)
        Me.Beveler5.Name = "Beveler5"
        Me.Beveler5.Radius = 4
        Me.Beveler5.ShadowColor = System.Drawing.Color.DarkGray
        Me.Beveler5.Size = New System.Drawing.Size(224, 64)
        Me.Beveler5.TabIndex = 29
        Me.Beveler5.Type = Beveler.Beveler.BorderType.Pressed
        '
        'Beveler6
        '
        Me.Beveler6.BorderColor = System.Drawing.Color.LightGray
        Me.Beveler6.ContainerMode = True
        Me.Beveler6.HighlightColor = System.Drawing.Color.Gray
        Me.Beveler6.Location = New System.Drawing.Point(24, 408)
        Me.Beveler6.Name = "Beveler6"
        Me.Beveler6.Radius = 4
        Me.Beveler6.ShadowColor = System.Drawing.Color.DarkGray
        Me.Beveler6.Size = New System.Drawing.Size(224, 64)
        Me.Beveler6.TabIndex = 30
        Me.Beveler6.Type = Beveler.Beveler.BorderType.Pressed
        '
        'config
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(600, 575)
        Me.Controls.Add(Me.Check1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Text7)
        Me.Controls.Add(Me.Command8)
        Me.Controls.Add(Me.Check2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Text8)
        Me.Controls.Add(Me.Command9)
        Me.Controls.Add(Me.Check3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Text9)
        Me.Controls.Add(Me.Command10)
        Me.Controls.Add(Me.Check4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Text10)
        Me.Controls.Add(Me.Command11)
        Me.Controls.Add(Me.Check5)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Text11)
        Me.Controls.Add(Me.Command12)
        Me.Controls.Add(Me.Command7)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Command13)
        Me.Controls.Add(Me.Beveler1)
        Me.Controls.Add(Me.Beveler3)
        Me.Controls.Add(Me.Beveler4)
        Me.Controls.Add(Me.Beveler5)
        Me.Controls.Add(Me.Beveler6)
        Me.Name = "config"
        Me.Text = "config"
        Me.ResumeLayout(False)

    End Sub

#End Region

    ''' <summary>
    ''' Saves what frmStyle.get_style fills, so the dialog shows it the next time.
    ''' </summary>
    Private Sub save_cfg()
        ' If a name lookup or a SaveSetting call fails, that statement is skipped and the loop
        ' moves on to the next key.
        On Error Resume Next
        Dim i As Integer
        For i = 1 To 5
            ' Rows are saved even while their controls are disabled. For example, i = 3 writes
            ' keys Check3 and Text9. The Boolean Checked value is converted to the string "True"
            ' or "False" when passed to SaveSetting.
            SaveSetting("Advanced Flash Player", "Settings", "Check" & i, CType(Controls("Check" & i), CheckBox).Checked)
            SaveSetting("Advanced Flash Player", "Settings", "Text" & (i + 6), Controls("Text" & (i + 6)).Text)
        Next
    End Sub

    Private Sub Command7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command7.Click
        ' Nothing is written here. The settings are saved by save_cfg only when Dispose(True)
        ' runs.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Command(N+7) fills Text(N+6), so Command8 fills Text7 and Command11 fills Text10.
    ''' </summary>
    Private Sub Command8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command8.Click, Command11.Click
        On Error Resume Next
        Dim d As New OpenFileDialog
        ' The target box is found from the button's late-bound Name. Mid(Name, 8) drops the seven
        ' letters of "Command", so "Command11" gives "11", and 11 - 1 = 10 selects Text10.
        ' Cancelling the dialog leaves the text unchanged.
        If d.ShowDialog() = DialogResult.OK Then Controls("Text" & (Mid(sender.Name, 8) - 1)).Text = d.FileName
    End Sub
End Class

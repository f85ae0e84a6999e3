' Builds a media library by writing a hidden batch file that recursively lists a chosen drive into
' c:\files.txt, then loads that listing into ListBox2. Button1 starts the scan and Timer1 polls
' until the listing exists, counts it, reloads the list and hands off to Timer2, which restores
' the form and buttons. Handlers coordinate through the fixed paths c:\go.bat and c:\files.txt and
' through registry flags ("Scan", "Scanned"), which Option Compare Text makes case-insensitive
' when compared.
Option Compare Text

Imports System.IO

Public Class dropper

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'make the form a little bigger
        On Error Resume Next

    ' 536 expands the form to show the progress area; 384 is the collapsed size restored on Cancel
    ' and by Timer2.
    Me.Height = 536

    ' Resetting Scan from EEP lets Timer1's ticks get past their early exit for this new scan.
    SaveSetting("Advanced Flash Player", "Scanner", "Scan", "NA")
    'Begin Pre-Scan
    Dim answer As MsgBoxResult

    ' Yes includes images, No searches for movies only and Cancel skips the search.
    answer = MsgBox("Would you like to include compatible images?" & vbCr & "Alternatively, press Cancel now to skip searching." & vbCr & vbCr & "This only scans whole drives; you cannot start a scan from a directory.", MsgBoxStyle.YesNoCancel, "Include images in search?")

    If answer = vbCancel Then Me.Height = 384 : Exit Sub

    'Start the scan
    ListBox1.Items.Clear()
    ListBox1.Items.Add("Media Library")
    ListBox1.Items.Add("")

    ' A dismissed dialog leaves an empty path, so Directory.Exists fails below and the not-ready
    ' branch runs.
    If fb.ShowDialog() <> DialogResult.OK Then fb.SelectedPath = ""

    ' These stay disabled until Timer2 or the not-ready branch re-enables them.
    Button1.Enabled = False
    Button2.Enabled = False
    Button3.Enabled = False

    ListBox1.Items.Add("Please wait while we search device " & fb.SelectedPath & ", this may take some time")
    If Directory.Exists(fb.SelectedPath) = False Then
        ListBox1.Items.Clear()
        ListBox1.Items.Add("Device not ready.")
        ListBox1.Items.Add("Advice: Remount network drives, Clean media, Check USB/Firewire connections and try again")
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
        Exit Sub
    Else
        ListBox1.Items.Add("")
    End If
    ' On Error Resume Next ignores Kill failing on a missing file; removing files.txt matters
    ' because Timer1 treats its existence as the scan finishing.
    Kill("c:\go.bat") '' make sure there is no old go.bat from previous scan
    Kill("c:\files.txt") '' make sure there is no old files.txt from previous scan
    Dim sw As StreamWriter = File.CreateText("c:\go.bat")

    sw.WriteLine("@echo off")
    sw.WriteLine("echo Working....")
    ' cd /d also switches drive, and cd \ then moves to its root, so the whole drive is listed
    ' whatever folder was picked.
    sw.WriteLine("cd /d """ & fb.SelectedPath & """")
    sw.WriteLine("cd \")
    If answer = vbYes Then sw.WriteLine("dir /s /b *.swf *.jpg *.jpeg > c:\files.txt")
    If answer = vbNo Then sw.WriteLine("dir /s /b *.swf > c:\files.txt")
    sw.WriteLine("exit")
    sw.Close()

    ' Wait is False, so this returns at once and Timer1 polls for the output file.
    Shell("c:\go.bat", AppWinStyle.Hide, False, 0)
    Timer1.Enabled = True

    End Sub

Private Sub Timer1_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer1.Elapsed
        On Error GoTo ex1
        Dim strTxt As String
        Dim i As Integer
        ' Ticks do nothing until files.txt exists, and stop counting once Scan is EEP, which is
        ' set below after one successful count.
        If File.Exists("c:\files.txt") = False Then Exit Sub
        If GetSetting("Advanced Flash Player", "Scanner", "Scan", "") = "EEP" Then Exit Sub
        Dim sr As StreamReader = New StreamReader("c:\files.txt")
        ' If a tick fails partway and jumps to ex1, the next tick retries without repeating this
        ' message.
        If GetSetting("Advanced Flash Player", "Scanner", "Scanned", "") <> "YES" Then ListBox1.Items.Add("Scan is complete, counting results...")
        SaveSetting("Advanced Flash Player", "Scanner", "Scanned", "YES")
        Do
            strTxt = sr.ReadLine()
            ' ReadLine returns Nothing at end of file, which VB treats as equal to "", so counting
            ' stops at end or at a blank line; three paths give i = 3.
            If strTxt = "" Then Exit Do
            i = i + 1
        Loop While strTxt IsNot Nothing
        sr.Close()
        ListBox1.Items.Add("Found " & i & " items in location " & fb.SelectedPath)

        Timer1.Stop()
        SaveSetting("Advanced Flash Player", "Scanner", "Scanned", "NO")
        SaveSetting("Advanced Flash Player", "Scanner", "Scan", "EEP")

        Timer1.Stop()
        Timer1.Enabled = False
        Timer2.Start()
        Button2_Click(Nothing, Nothing)
        Exit Sub
ex1:
    End Sub

    Private Sub dropper_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Button1.Enabled = True
        Me.Button2_Click(Nothing, Nothing)
    End Sub

''' <summary>
''' Clears and refills ListBox2 from files.txt, one item per line up to the first blank line or end
''' of file; does nothing before the first scan.
''' </summary>
Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim strTxt As String
        Dim i As Integer
        If File.Exists("c:\files.txt") = True Then  '' if there is no files yet, as in first use, dont input anything.
            ListBox2.Items.Clear()
            Dim sr As StreamReader = New StreamReader("c:\files.txt")
            Do
                strTxt = sr.ReadLine()
                If strTxt = "" Then
                    ' End of file also lands here, so this is where the reader is closed.
                    sr.Close()
                    Exit Do
                Else
                    ListBox2.Items.Add(strTxt)
                    i = i + 1
                End If
            Loop While strTxt IsNot Nothing
        End If

    End Sub

Private Sub Timer2_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer2.Elapsed
        Me.Height = 384
        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
        Timer2.Stop()
    End Sub

    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.DoubleClick
        SaveSetting("AFP", "AFP", "AFP", ListBox2.SelectedItem)
        ' Asks the main window's MainTimer to bring the player forward.
        SaveSetting("Advanced Flash Player", "Settings", "Focusback", "YES")
    End Sub

''' <summary>
''' One-shot check that offers a scan when no listing exists yet.
''' </summary>
Private Sub Timer3_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer3.Elapsed
        Timer3.Stop()
        Timer3.Enabled = False
        If File.Exists("c:\files.txt") = False Then
            Dim answer As MsgBoxResult = MsgBox("The Media Library is empty. Would you like to scan for items now?", MsgBoxStyle.YesNo, "Media Library")
            If answer = vbYes Then  ''call scan code here
                Call Button1_Click(sender, e)
            End If
            If answer = vbNo Then Exit Sub
        End If
    End Sub

''' <summary>
''' Button2's click is routed here to the unwired loader above.
''' </summary>
Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Button2_Click(Nothing, Nothing)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class

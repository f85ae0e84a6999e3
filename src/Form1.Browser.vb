' Drives a browser pane and a Flash movie player on the main form, and lists the .swf files that
' the current page references. When the browser's title changes on a new address, the full address
' goes into pageAddress, the address box is trimmed to the page's directory, and GoButton_Click
' runs. GoButton_Click navigates, downloads the page to c:\afpdl.tmp, shows its lines in ListBox1
' and adds each resolved .swf address to ListBox2, skipping one equal to the last entry. Other
' handlers step, seek and play the movie through the stepper timer and slider, and drive browser
' history. Option Compare Text makes every string comparison here ignore case, so "HTTP" and
' ".SWF" match too.
Option Compare Text
#Region " Imports "

Imports System
Imports axshockwaveflashobjects
Imports System.IO
Imports System.Net
Imports System.Timers
Imports System.Environment
Imports System.Media.SoundPlayer
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Threading
#End Region

Partial Friend Class Form1
    Inherits Form
    ''' <summary>
    ''' Full address of the page to download; when empty, GoButton_Click uses the address box
    ''' instead.
    ''' </summary>
    Public pageAddress As String
    Friend WithEvents loadedPage As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents lastLink As System.Windows.Forms.TextBox
    Public WithEvents openFile As System.Windows.Forms.Label
    Public WithEvents openStream As System.Windows.Forms.Label
    Friend WithEvents hideHint As System.Timers.Timer
    Friend WithEvents Redraw As System.Timers.Timer

    Private Sub GoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoButton.Click

        Dim webClient As New System.Net.WebClient
        Dim line, link, folder As Object
        Cursor.Current = Cursors.WaitCursor
        ' Any failing step, such as Kill with no temp file or a failed download, is skipped and
        ' the method carries on.
        On Error Resume Next
        If pageAddress <> "" Then
            AxWebBrowser1.Navigate(pageAddress)

        Else
            AxWebBrowser1.Navigate(address.Text)

        End If
        Cursor.Current = Cursors.Default

        webClient.BaseAddress = ""
        ' The last page's copy goes first, so a failed download lists nothing rather than that page.
        Kill("c:\afpdl.tmp")

        If pageAddress <> "" Then
            ' The download below uses pageAddress, but the address box still needs a scheme,
            ' because the Uri join and the folder trimming further down read it.
            If Strings.Left(address.Text, 3) <> "htt" Then
                address.Text = "http://" & (address.Text)
            End If
            webClient.DownloadFile(pageAddress, "c:\afpdl.tmp")

        End If
        If pageAddress = "" Then
            If Strings.Left(address.Text, 3) <> "htt" Then
                address.Text = "http://" & (address.Text)
            End If
            webClient.DownloadFile(address.Text, "c:\afpdl.tmp")
        End If

        Dim tex As New StreamReader("c:\afpdl.tmp")

        ' Both lists and lastLink are reset first, so links from the previous page neither remain
        ' nor count as repeats.
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        lastLink.Text = ""

        Do
            line = tex.ReadLine
            If line <> Nothing Then ListBox1.Items.Add(line)

            ' On the last pass line is Nothing, HTMLsearch returns "", and nothing is added.
            link = HTMLsearch(line)

            ' A link that starts with / is joined to the site's root.
            If Strings.Left(link, 1) = "/" Then
                link = New Uri(New Uri(address.Text), CStr(link)).AbsoluteUri
            End If

            ' lastLink.Text holds the last absolute link that was added, so a repeat of it is
            ' ignored.
            If link <> lastLink.Text Then
                If (link <> Nothing And Strings.Left(link, 4) <> "http") = True Then
                    folder = address.Text
                    If (Strings.Right(folder, 1) <> "/") Then
                        Do
                            folder = Strings.Left(folder, Len(folder) - 1)
                        Loop While (Strings.Right(folder, 1) <> "/")
                    End If
                    If (folder <> "http://") Then
                        If (ListBox2.Items.Count = 0 OrElse ListBox2.Items.Item(ListBox2.Items.Count - 1) <> (folder + link)) And ((Strings.Right((folder + link), 4) = ".swf")) = True Then
                            ListBox2.Items.Add(folder + link)
                        End If
                    End If
                    If (folder = "http://") Then
                        If (ListBox2.Items.Count = 0 OrElse ListBox2.Items.Item(ListBox2.Items.Count - 1) <> (address.Text + "/" + link)) And ((Strings.Right((address.Text + "/" + link), 4) = ".swf")) = True Then
                            ListBox2.Items.Add(address.Text + "/" + link)
                        End If
                    End If


                End If
                ' Only absolute links update lastLink; relative ones are compared just against the
                ' last ListBox2 entry.
                If (link <> Nothing And Strings.Left(link, 4) = "http" And (ListBox2.Items.Count = 0 OrElse ListBox2.Items.Item(ListBox2.Items.Count - 1) <> link) And Strings.Right(link, 4) = ".swf") = True Then
                    ListBox2.Items.Add(link)
                    lastLink.Text = link
                End If
            End If

        Loop Until line Is Nothing
        tex.Close()

    End Sub

    ''' <summary>
    ''' Returns the first address in the line that ends in .swf, as in src="...", value="..." or
    ''' data="...", quoted or not, and "" where there is none or the line is Nothing.
    ''' </summary>
    Private Function HTMLsearch(ByVal line As String) As String
        If line Is Nothing Then Return ""
        ' Example: <embed src="movies/intro.swf" width=300> yields "movies/intro.swf"; the
        ' lookahead needs a quote, whitespace, > or the line end right after ".swf".
        Return System.Text.RegularExpressions.Regex.Match(line, "(?:src|value|data)\s*=\s*[""']?([^""'\s>]+\.swf)(?=[""'\s>]|$)", System.Text.RegularExpressions.RegexOptions.IgnoreCase).Groups(1).Value
    End Function

    Private Sub address_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles address.KeyPress
        If e.KeyChar = vbCr Then
            ' Cleared so the load takes the typed address, not the last page's.
            pageAddress = ""
            GoButton_Click(Nothing, Nothing)
            ' Navigates again with the address that now carries the scheme.
            pageAddress = address.Text
            Me.AxWebBrowser1.Navigate(pageAddress)
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

        ' While stepper runs, the movie is held stopped and advanced one frame per tick; turning
        ' stepper off resumes normal play.
        If stepper.Enabled = True Then
            stepper.Enabled = False
            swf.Play()
        ElseIf stepper.Enabled = False Then
            stepper.Enabled = True
            swf.Stop()
        End If
    End Sub

    Private Sub stepper_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stepper.Tick
        ' Stop comes before Forward so each tick moves exactly one frame and leaves the movie
        ' paused.
        swf.Stop()
        swf.Forward()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        ' Disabled first, or the next tick would start stepping again.
        stepper.Enabled = False
        swf.Stop()
    End Sub

    Private Sub Label8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click
        stepper.Enabled = False
        swf.Stop()
        ' Steps one frame back and stays paused.
        swf.Back()
    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click
        stepper.Enabled = False
        swf.Stop()
        swf.Forward()
    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click
        Label24_Click(Nothing, Nothing)
    End Sub

    Private Sub hideHint_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles hideHint.Elapsed
        Label11.Visible = False
        ' Stopped so the hint is hidden once and the timer does not keep firing.
        hideHint.Stop()
    End Sub

    Private Sub Label12_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click
        Me.AxWebBrowser1.GoBack()
    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click
        Me.AxWebBrowser1.GoForward()
    End Sub

    Private Sub Label30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label30.Click
        Me.AxWebBrowser1.Navigate("www.google.com")
    End Sub

    Private Sub Label31_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label31.Click
        Me.AxWebBrowser1.Refresh()
    End Sub

    Private Sub Label32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label32.Click
        Me.AxWebBrowser1.Stop()
    End Sub

    Private Sub Label33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label33.Click
        Label21_Click(Nothing, Nothing)
    End Sub

    Private Sub openStream_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles openStream.MouseEnter
        openStream.BackColor() = Color.WhiteSmoke
    End Sub
    Private Sub openStream_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles openStream.MouseLeave
        openStream.BackColor() = Color.LightGray
    End Sub
    Private Sub openFile_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles openFile.MouseEnter
        openFile.BackColor() = Color.WhiteSmoke
    End Sub
    Private Sub openFile_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles openFile.MouseLeave
        openFile.BackColor() = Color.LightGray
    End Sub

    Private Sub Openopt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Openopt.MouseEnter
        ' Keeps the options panel open while the pointer is over it, by cancelling the timer that
        ' hides it.
        hideOpenopt.Stop()
    End Sub

    Private Sub hideOpenopt_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles hideOpenopt.Elapsed
        Openopt.Visible = False
    End Sub

    Private Sub Command8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Command8.MouseMove
        hideOpenopt.Stop()
    End Sub

    Private Sub Redraw_Elapsed(ByVal sender As System.Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Redraw.Elapsed
        ' Runs once per start; shrinking and restoring the width by one pixel makes the form lay
        ' out and repaint again.
        Redraw.Stop()
        Me.Width = Me.Width - 1
        Me.Width = Me.Width + 1
    End Sub

    Private Sub slider_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles slider.Scroll
        ' Jumps to the frame chosen on the slider and keeps the playing state: a playing movie
        ' continues, a stopped one stays on that frame.
        If swf.IsPlaying = True Then
            swf.GotoFrame(slider.Value)
            swf.Play()
        Else
            swf.GotoFrame(slider.Value)
            swf.StopPlay()
        End If
    End Sub

    Private Sub AxWebBrowser1_NavigateComplete2(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NavigateComplete2Event) Handles AxWebBrowser1.NavigateComplete2
        ' Errors from reading LocationURL are ignored, and the address box is left as it was.
        On Error Resume Next
        address.Text = AxWebBrowser1.LocationURL
    End Sub

    Private Sub AxWebBrowser1_TitleChange1(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_TitleChangeEvent) Handles AxWebBrowser1.TitleChange
        ' loadedPage holds the last address that was processed, so a title change on the same page
        ' does not reload the lists.
        If loadedPage.Text <> AxWebBrowser1.LocationURL Then
            address.Text = AxWebBrowser1.LocationURL
            ' pageAddress keeps the full address to download, and the text box is trimmed to its
            ' directory so relative links resolve against it.
            pageAddress = address.Text
            If (Strings.Right(address.Text, 1) <> "/") Then
                Do
                    address.Text = Strings.Left(address.Text, Len(address.Text) - 1)
                Loop While (Strings.Right(address.Text, 1) <> "/") And Len(address.Text) > 0
            End If
            ' This navigates to pageAddress again and rebuilds both lists from a fresh download.
            GoButton_Click(Nothing, Nothing)
            ' Set after the load, so a later title change on this same address, including the one
            ' from the navigation just started, is skipped.
            loadedPage.Text = AxWebBrowser1.LocationURL
        End If
    End Sub

End Class

' Runs a splash form's timed startup. The form loads nearly transparent, opn fades it in, and
' Timer2 works through a tick sequence that probes for a Flash ActiveX object and then checks for
' interop DLLs. If every check passes, Timer2 reaches InitStart, which opens Form1 and starts clos
' to fade this form out. If a check fails, Timer2 and Timer1 are stopped and either eclosvar (no
' Flash object) or eclos (missing DLL) fades the form out, then opens failedflash or filehash. All
' of the fade timers change the same Opacity property.
Option Compare Text

Partial Public Class Core

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    Private Sub Timer1_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer1.Elapsed
        ' Runs once because it stops itself. It then schedules the clos fade-out, whose first step
        ' waits 850 ms; clos resets its own interval, so the later steps come every 5 ms.
        Timer1.Interval = 50000
        Timer1.Stop()
        Timer1.Enabled = False
        clos.Interval = 850
        clos.Start()
        Return

    End Sub

    Private Sub clos_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles clos.Elapsed
        clos.Interval = 5
        ' The check runs before the decrement, so the form hides only on the step after opacity
        ' falls to 0.02 or less. Starting from 0.8, this takes about 16 steps of 0.05.
        If Opacity <= 0.02 Then
            clos.Stop()
            clos.Enabled = False
            Visible = False
        End If
        Opacity -= 0.05
        Return

    End Sub

    Private Sub Core_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        ' If Windows is shutting down, startup stops with a message, and End terminates the whole
        ' process.
        If Environment.HasShutdownStarted = True Then
            Timer1.Stop()
            MsgBox("Critical : Environment test failed. Windows appears to be shutting down.", MsgBoxStyle.Critical, "Initalization Failure")
            End
        End If

        ' The form starts nearly transparent so that opn can fade it in.
        Opacity = 0.1
        Return

    End Sub

    Private Sub opn_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles opn.Elapsed
        opn.Interval = 5
        ' Starting from 0.1, 14 increments reach 0.8. The next tick stops the timer but still adds
        ' 0.05, leaving the opacity at about 0.85.
        If Opacity >= 0.8 Then
            opn.Stop()
            opn.Enabled = False
        End If
        Opacity += 0.05
        Return

    End Sub
    Dim flashinstalled As String
    Dim flashversion As String
    Public tick As Integer
    ''' <summary>
    ''' tick counts ticks: tick 0 probes Flash, ticks 1 to 5 check interop files, tick 7 shows the
    ''' version and tick 8 opens the main window. Ticks after the first come every 10 ms.
    ''' </summary>
    Private Sub Timer2_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles Timer2.Elapsed
        If tick = 0 Then
            On Error Resume Next
            Dim i As Integer
            ' A later successful version overwrites an earlier one, so flashversion ends as the
            ' highest number from 2 to 6 that was found. On Error Resume Next stops a failed
            ' CreateObject from raising an error.
            For i = 2 To 6
                Dim FL As Object
                FL = CreateObject("ShockwaveFlash.ShockwaveFlash." & CStr(i))
                If IsReference(FL) = False Then
                Else
                    flashinstalled = 2
                    flashversion = CStr(i)
                End If
            Next
            If flashinstalled = 2 Then
            Else
                ' With no Flash found, both startup timers stop, and the form fades out through
                ' eclosvar.
                Timer1.Stop()
                Timer2.Stop()
                eclosvar.Interval = 1
                eclosvar.Start()
                tick = 0
                Exit Sub
            End If
        End If
        ' After a successful probe, the code falls through to here in the same call, so the tick 1
        ' file check runs straight after the probe. The relative file names resolve against the
        ' current working directory.
        tick += 1
        Timer2.Interval = 10
        If tick = 1 Then
            Dim checker As String = "AxInterop.MSComctlLib.dll"
            If System.IO.File.Exists(checker) = False Then
                ' A missing file shuts startup down the same way as a Flash failure, but through
                ' eclos, which opens filehash.
                Timer1.Stop()
                Timer2.Stop()
                eclos.Interval = 1
                eclos.Start()
                Exit Sub
            End If
        End If
        If tick = 3 Then
            Dim checker As String = "AxInterop.ShockwaveFlashObjects.dll"
            If System.IO.File.Exists(checker) = False Then
                Timer1.Stop()
                Timer2.Stop()
                eclos.Interval = 1
                eclos.Start()
                Exit Sub
            End If
        End If
        If tick = 4 Then
            Dim checker As String = "AxInterop.ShockwaveFlashObjects.dll"
            If System.IO.File.Exists(checker) = False Then
                Timer1.Stop()
                Timer2.Stop()
                eclos.Interval = 1
                eclos.Start()
                Exit Sub
            End If
        End If
        If tick = 5 Then
            Dim checker As String = "Interop.ShockwaveFlashObjects.dll"
            If System.IO.File.Exists(checker) = False Then
                Timer1.Stop()
                Timer2.Stop()
                eclos.Interval = 1
                eclos.Start()
                Exit Sub
            End If
        End If
        If tick = 7 Then
            Label1.Text = "Detected flash " & flashversion
        End If
        If tick = 8 Then
            InitStart()
        End If

    End Sub

    Private Sub eclos_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles eclos.Elapsed
        eclos.Interval = 25
        ' Opacity drops 0.2 every 25 ms. Once it is at 0.1 or less, filehash is shown, this timer
        ' stops, and the form hides.
        If Opacity <= 0.1 Then
            Dim screen2 As filehash = New filehash
            screen2.Visible = True
            eclos.Stop()
            eclos.Interval = 10000
            Visible = False
        End If
        Opacity -= 0.2
        Return

    End Sub

    Private Sub InitStart()
        ' Timer1.Interval works as a one-shot flag. The first call sets it to 1337, so a later
        ' call does not open a second Form1.
        If Timer1.Interval = 1337 Then
        Else
            Timer1.Interval = 1337
            Timer1.Stop()
            Timer2.Stop()
            Dim screen As Form1 = New Form1
            screen.Visible = True
            clos.Start()
        End If

    End Sub

    Private Sub eclosvar_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles eclosvar.Elapsed
        eclosvar.Interval = 25
        ' This works like eclos, but it opens failedflash.
        If Opacity <= 0.1 Then
            Dim screen2 As failedflash = New failedflash
            screen2.Visible = True
            eclosvar.Stop()
            eclosvar.Interval = 10000
            Visible = False
        End If
        Opacity -= 0.2
        Return

    End Sub
End Class

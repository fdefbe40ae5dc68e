Imports System.IO
Public Class Form1
    ''' <summary>
    ''' Holds the return value of the last Shell or ShellExecute call; only the "mozilla" command
    ''' ever inspects it.
    ''' </summary>
    Public rc As String
    Public DocumentsPath, PicturesPath, MusicPath, UserName As String
    ''' <summary>
    ''' Settings are kept as strings: swSpeak is "on" or "off", swAnnounceTime is "60", "30", "15"
    ''' or "off", and swDesktopHint becomes "1" once the desktop hint has been spoken.
    ''' </summary>
    Public swDesktopHint, swSpeak, swAnnounceTime, swAnnounceReminder, mmlastmm As String
    ''' <summary>
    ''' Reminder hour and minute, compared against the clock by checkReminder while
    ''' swAnnounceReminder is "y".
    ''' </summary>
    Public hh1, mm1 As Integer
    ''' <summary>
    ''' The loaded Merlin character; every speak, play, move and command call goes through it, so it
    ''' must be set in Form1_Load before any of those run.
    ''' </summary>
    Dim c As AgentObjects.IAgentCtlCharacter
    ''' <summary>
    ''' Current and previously observed minute, used by Timer2_Tick to detect the moment the clock
    ''' crosses into a new minute.
    ''' </summary>
    Dim mm, lastmm As Integer

    Private Const VK_LWIN = &H5B
    Private Const KEYEVENTF_KEYUP = &H2
    ''' <summary>
    ''' Win32 keyboard-input call used by Desktop to synthesize key presses and releases.
    ''' </summary>
    Private Declare Sub keybd_event Lib "user32" Alias "keybd_event" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As Integer)
    Private Declare Function ShellExecute& Lib "Shell32.dll" Alias "ShellExecuteA" (ByVal hwnd&, ByVal lpOperation$, ByVal lpFile$, ByVal lpParameters$, ByVal lpDirectory$, ByVal nShowCmd&)

    Public Sub Title()
        Form3.Text = Format(Now(), "long date")
    End Sub

    ''' <summary>
    ''' Win+M minimizes all windows. The Windows key is pressed, then M is pressed and released,
    ''' then the Windows key is released.
    ''' </summary>
    Public Sub Desktop()
        keybd_event(VK_LWIN, 0, 0, 0)
        ' The letter is passed as its character code, 77 for "M", which is also the virtual-key
        ' code Windows uses for that key.
        keybd_event(Asc("M"), 0, 0, 0)
        keybd_event(Asc("M"), 0, KEYEVENTF_KEYUP, 0)
        keybd_event(VK_LWIN, 0, KEYEVENTF_KEYUP, 0)
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Speech and the hourly announcement default are set first, because speak checks swSpeak
        ' and the greeting below relies on it.
        swSpeak = "on"
        swAnnounceTime = "60"
        ' Seeding lastmm with the current minute keeps the first Timer2 tick from treating startup
        ' as a minute change.
        mm = Minute(Now)
        lastmm = mm
        Title()
        Me.Width = 375
        GetFolderPaths()
        GetUserName()
        Form3.ReadFile()
        Form3.WriteFile()
        ' The character must be loaded and fetched before any c member is used; everything after
        ' this line depends on c.
        AxAgent1.Characters.Load("Merlin", "merlin.acs")
        c = AxAgent1.Characters.Character("Merlin")
        c.TTSModeID = "{CA141FD0-AC7F-11D1-97A3-006008273002}"
        ' Places Merlin 70% across and 10% down the primary screen, e.g. at 1920x1080 that is
        ' (1344, 108).
        c.MoveTo(My.Computer.Screen.Bounds.Width * 0.7, My.Computer.Screen.Bounds.Height * 0.1)
        c.Show()
        ' Moves this form next to Merlin's new position before the greeting plays.
        Follow()
        speak("Hi " & UserName & ", name here is Merlin.")
        c.Play("gestureright")
        speak("and welcome to the Merlin Start, version 3.0, program")
        c.Play("restpose")
        speak("Enjoy!")
        ' Voice commands are registered only after the greeting, so they cannot fire during it.
        addCommands()
        ' Blocks the UI thread for four seconds at the end of loading.
        Threading.Thread.Sleep(4000)
    End Sub

    Public Sub addCommands()
        ' Clearing first means calling this again does not register duplicates.
        c.Commands.RemoveAll() ' clear all commands
        c.Commands.Voice = "Merlin"
        c.Commands.VoiceCaption = "Merlin"
        ' The first argument is the name that AxAgent1_Command later matches in its Select Case,
        ' so the two lists must stay in step.
        c.Commands.Add("computer", "computer", "computer", True, True)
        c.Commands.Add("control panel", "control panel", "control panel", True, True)
        c.Commands.Add("documents", "documents", "documents", True, True)
        c.Commands.Add("pictures", "pictures", "pictures", True, True)
        c.Commands.Add("music", "music", "music", True, True)
        c.Commands.Add("internet explorer", "internet explorer", "internet explorer", True, True)
        c.Commands.Add("mozilla", "mozilla", "mozilla", True, True)
        c.Commands.Add("google", "google", "google", True, True)
        c.Commands.Add("hello", "hello", "hello", True, True)
        c.Commands.Add("thank you", "thank you", "thank you", True, True)
        c.Commands.Add("desktop", "desktop", "desktop", True, True)
        c.Commands.Add("my notes", "my notes", "my notes", True, True)
        c.Commands.Add("copy", "copy", "copy", True, True)
        c.Commands.Add("paste", "paste", "paste", True, True)
        c.Commands.Add("delete", "delete", "delete", True, True)
        c.Commands.Add("enter", "enter", "enter", True, True)
        c.Commands.Add("refresh", "refresh", "refresh", True, True)
        c.Commands.Add("close window", "close window", "close window", True, True)
        c.Commands.Add("read clipboard", "read clipboard", "read clipboard", True, True)
        c.Commands.Add("speech", "speech", "speech", True, True)
        c.Commands.Add("paste 1", "paste 1", "paste 1", True, True)
        c.Commands.Add("paste 2", "paste 2", "paste 2", True, True)
        c.Commands.Add("paste 3", "paste 3", "paste 3", True, True)
        c.Commands.Add("end program", "end program", "end program", True, True)
    End Sub
    Private Sub Follow()
        ' Puts this form directly left of Merlin, its right edge touching his left edge and its
        ' top aligned with his.
        Me.Left = c.Left - Me.Width
        Me.Top = c.Top

    End Sub
    Public Sub Speech()
        ' swDesktopHint starts as Nothing, so the hint is spoken only on the first call.
        If swDesktopHint <> "1" Then
            speak("To show your desktop, double click me at any time")
        End If
        swDesktopHint = "1"

        ' Toggles this form; when showing, it is first repositioned beside Merlin in case he has
        ' moved.
        If Me.Visible Then
            Me.Hide()
        Else
            Follow()
            Me.Show()
            Me.Activate()
        End If
    End Sub
    Private Sub AxAgent1_ClickEvent(ByVal sender As System.Object, ByVal e As AxAgentObjects._AgentEvents_ClickEvent) Handles AxAgent1.ClickEvent

        ' Any error while positioning or showing Form3 is ignored.
        On Error Resume Next
        If e.button = 1 Then
            ' Form3's right edge lands 30% into Merlin's width, e.g. c.Left 800, c.Width 128 and
            ' Form3.Width 300 give a Left of 538.4, so the right edge is at 838.4.
            Form3.Left = c.Left - Form3.Width + 0.3 * c.Width
            Form3.Top = c.Top + 0.3 * c.Height
            Form3.Show()
            Form3.Activate()
        End If
    End Sub

    Private Sub AxAgent1_Command(ByVal sender As System.Object, ByVal e As AxAgentObjects._AgentEvents_CommandEvent) Handles AxAgent1.Command
        Dim userInput As AgentObjects.IAgentCtlUserInput
        userInput = e.userInput
        ' The spoken command name matches the first argument given to Commands.Add in addCommands.
        Select Case userInput.Name
            Case "hello"
                speak("Hi!")
            Case "thank you"
                speak("You are welcome")
            Case "computer"
                speak("computer")
                Process.Start("::{20d04fe0-3aea-1069-a2d8-08002b30309d}")
            Case "control panel"
                speak("control panel")
                rc = Shell("control.exe", vbNormalFocus)
            Case "documents"
                speak("documents")
                Process.Start(DocumentsPath)
            Case "pictures"
                speak("pictures")
                Process.Start(PicturesPath)
            Case "music"
                speak("music")
                Process.Start(MusicPath)
            Case "notepad"
                speak("notepad")
                Process.Start("notepad.exe")
            Case "internet explorer"
                speak("internet explorer")
                Process.Start("iexplore.exe")
            Case "mozilla"
                rc = ShellExecute(0, "", "firefox.exe", "", "", vbNormalFocus)
                ' ShellExecute returns a value above 32 on success; 32 or less means the file
                ' could not be started.
                If rc > 32 Then
                    speak("mozilla")
                Else
                    speak("mozilla firefox is not installed.")
                End If
            Case "google"
                speak("google")
                Process.Start("http:\\www.google.com")
            Case "my notes"
                speak("my notes")
                ReadMyNotes()
            Case "copy"
                speak("copy")
                ' SendKeys sends to whatever window has focus, so these shortcuts act on the
                ' application the user is working in, not on this form.
                SendKeys.Send("^c")
            Case "paste"
                speak("paste")
                SendKeys.Send("^v")
            Case "delete"
                speak("delete")
                SendKeys.Send("{delete}")
            Case "close window"
                speak("close window")
                SendKeys.Send("%{F4}")
            Case "enter"
                speak("enter")
                SendKeys.Send("{enter}")
            Case "refresh"
                speak("refresh")
                SendKeys.Send("{f5}")
            Case "read clipboard"
                speak("Reading clipboard:")
                c.Play("read")
                ' Reads the clipboard's text content aloud; it is still silent when swSpeak is
                ' "off".
                speak(Clipboard.GetText)
            Case "desktop"
                speak("desktop")
                Desktop()
            Case "speech"
                speak("speech")
                Speech()
            Case "paste 1"
                speak("paste 1")
                ' The textbox content is typed as keystrokes, so characters such as + ^ % ~ and
                ' braces are read by SendKeys as modifiers or key codes rather than typed
                ' literally.
                SendKeys.Send(Form3.TextBox1.Text)
            Case "paste 2"
                speak("paste 2")
                SendKeys.Send(Form3.TextBox2.Text)
            Case "paste 3"
                speak("paste 3")
                SendKeys.Send(Form3.TextBox3.Text)
            Case "end program"
                endProgram()
        End Select
    End Sub

    Public Sub speak(ByVal words As String)
        ' All spoken output funnels through here; only the exact value "off" mutes it, and any
        ' other value speaks.
        If swSpeak = "off" Then Exit Sub
        c.Speak(words)
    End Sub
    Public Sub endProgram()
        ' Stops Merlin's queued speech and animations before the forms close.
        c.Stop()
        Me.Close()
        Form2.Close()
    End Sub

    Private Sub ReadMyNotes()
        ' On first use the notes file is created in Documents with a placeholder line, so Notepad
        ' always opens an existing file.
        If Not File.Exists(DocumentsPath & "\myNotes.txt") Then
            Dim stmWriter As StreamWriter = File.CreateText(DocumentsPath & "\myNotes.txt")
            stmWriter.WriteLine("Any text you want!")
            stmWriter.Flush()
            stmWriter.Close()
        End If
        Shell("notepad.exe " & DocumentsPath & "\myNotes.txt", vbNormalFocus)
    End Sub

    Public Sub GetUserName()
        UserName = SystemInformation.UserName
    End Sub

    Public Sub GetFolderPaths()
        DocumentsPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        PicturesPath = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
        MusicPath = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens the agent's own property sheet, where the speech input listen key is set.
        AxAgent1.PropertySheet.Visible = True
        speak("In the window just opened, click on the speech input tab and set your listen key.")
    End Sub

    Private Sub AxAgent1_DblClick(ByVal sender As System.Object, ByVal e As AxAgentObjects._AgentEvents_DblClickEvent) Handles AxAgent1.DblClick
        ' Double-clicking Merlin shows the desktop and hides both of this program's forms.
        Desktop()
        Form3.Hide()
        Me.Hide()
    End Sub


    Private Sub TextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub lblCalbeLix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCalbeLix.Click
        Process.Start("http://www.samplesoft.example")
        speak("Sample Soft dot example")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHide.Click
        Me.Hide()
    End Sub

    Private Sub Timer1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick returns Merlin to his rest pose and refreshes Form3's title with the current
        ' long date.
        c.Play("restpose")
        Title()

    End Sub

    Private Sub lblHide_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHide.MouseHover
        lblHide.Cursor = Cursors.Hand
    End Sub

    Private Sub lblCalbeLix_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCalbeLix.MouseHover
        lblCalbeLix.Cursor = Cursors.Hand
    End Sub

    Private Sub OnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnToolStripMenuItem.Click
        swSpeak = "on"
        ' Only the opposite menu item is unchecked here; the clicked item's own check state is
        ' left to the menu.
        OffToolStripMenuItem.Checked = "false"
    End Sub

    Private Sub OffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OffToolStripMenuItem.Click
        swSpeak = "off"
        OnToolStripMenuItem.Checked = "false"
    End Sub

    Private Sub EveryHourToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EveryHourToolStripMenuItem.Click
        ' The four announcement items behave like radio buttons; the string stored here is what
        ' Timer2_Tick compares.
        swAnnounceTime = "60"
        EveryHourToolStripMenuItem.Checked = True
        Every12HourToolStripMenuItem.Checked = False
        Every14HourToolStripMenuItem.Checked = False
        OffToolStripMenuItem1.Checked = False
    End Sub
    Private Sub Every12HourToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Every12HourToolStripMenuItem.Click
        swAnnounceTime = "30"
        EveryHourToolStripMenuItem.Checked = False
        Every12HourToolStripMenuItem.Checked = True
        Every14HourToolStripMenuItem.Checked = False
        OffToolStripMenuItem1.Checked = False
    End Sub
    Private Sub Every14HourToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Every14HourToolStripMenuItem.Click
        swAnnounceTime = "15"
        EveryHourToolStripMenuItem.Checked = False
        Every12HourToolStripMenuItem.Checked = False
        Every14HourToolStripMenuItem.Checked = True
        OffToolStripMenuItem1.Checked = False
    End Sub
    Private Sub OffToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OffToolStripMenuItem1.Click
        swAnnounceTime = "off"
        EveryHourToolStripMenuItem.Checked = False
        Every12HourToolStripMenuItem.Checked = False
        Every14HourToolStripMenuItem.Checked = False
        OffToolStripMenuItem1.Checked = True
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Reminders are checked on every tick, before the early exit, so they fire even when the
        ' minute has not changed.
        checkReminder()
        mm = Minute(Now)
        ' Nothing is announced unless the minute has changed since the last recorded value.
        If lastmm = mm Then Exit Sub

        ' The new and previous minutes are joined as text, e.g. 10:00 following 9:59 gives "0" &
        ' "59" = "059", and 10:15 following 10:14 gives "1514". A change from minute 13 straight
        ' to 15 would give "1513", which matches no case.
        mmlastmm = mm & lastmm
        Select Case mmlastmm
            ' On the hour, all three announcement intervals speak the time.
            Case "059"
                If swAnnounceTime = "15" Or swAnnounceTime = "30" Or swAnnounceTime = "60" Then
                    sayTime()
                End If
            ' Quarter past and quarter to speak only for the 15-minute setting, while half past
            ' below serves both the 15- and 30-minute settings.
            Case "1514"
                If swAnnounceTime = "15" Then
                    sayTime()
                End If
            Case "4544"
                If swAnnounceTime = "15" Then
                    sayTime()
                End If
            Case "3029"
                If swAnnounceTime = "15" Or swAnnounceTime = "30" Then
                    sayTime()
                End If
            Case Else
        End Select
        ' Recorded after the comparison, so the next tick compares against this minute.
        lastmm = mm
    End Sub
    Private Sub sayTime()
        speak("the time is " & Format(Now(), "h:mm tt"))
    End Sub


    Private Sub AnnounceReminderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnounceReminderToolStripMenuItem.Click

        If Form2.Visible Then
            Form2.Hide()
        Else
            ' Form2 opens offset to the lower right of this form, 60% of its width across and 50%
            ' of its height down, and a second click hides it again.
            Form2.Left = Me.Left + 0.6 * Me.Width
            Form2.Top = Me.Top + 0.5 * Me.Height
            Form2.Show()
        End If
    End Sub

    Public Sub checkReminder()
        ' All three conditions must hold; the hour is compared in 24-hour form, as returned by
        ' Hour.
        If swAnnounceReminder = "y" And hh1 = Hour(Now) And mm1 = Minute(Now) Then
            c.Play("announce")
            sayTime()
            speak(Form2.TextBox4.Text)
            ' Resetting the flag before the message box stops the same minute from firing again on
            ' later ticks.
            swAnnounceReminder = "n"
            Form2.TextBox1.Text = ""
            Form2.TextBox2.Text = ""
            ' The message box is modal and shows the reminder text before TextBox4 is cleared on
            ' the next line, so this order must be kept.
            MsgBox(Format(Now(), "h:mm tt") & " - " & Form2.TextBox4.Text, , "Reminder")
            Form2.TextBox4.Text = ""
        End If
    End Sub

    Private Sub AxAgent1_ActivateInput(ByVal sender As System.Object, ByVal e As AxAgentObjects._AgentEvents_ActivateInputEvent) Handles AxAgent1.ActivateInput

    End Sub
End Class

Imports System.IO
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each job of the program, started as Main starts it and driven as a user drives it: through
''' Merlin's window (the Agent stand-in), the forms' controls and the menu.
''' </summary>
Public Class JobTests
    ''' <summary>
    ''' The greeting comes during start-up, before any Run call, so it is found in Printed, which
    ''' keeps everything the program's thread wrote; Contains allows other start-up lines around it.
    ''' </summary>
    <Fact>
    Public Sub StartGreetsPlacesMerlinAndKeepsTheNotes()
        Using program As New RunningProgram()
            Assert.Contains("Merlin says: Hi " & SystemInformation.UserName & ", name here is Merlin." & vbLf &
                            "Merlin plays gestureright" & vbLf &
                            "Merlin says: and welcome to the Merlin Start, version 3.0, program" & vbLf &
                            "Merlin plays restpose" & vbLf &
                            "Merlin says: Enjoy!", program.Printed)
            program.Settle()
            Dim screen = Windows.Forms.Screen.PrimaryScreen.Bounds
            ' Merlin's top-left corner is 70% across and 10% down the primary screen, rounded by
            ' CInt; a 1920 by 1080 screen gives (1344, 108).
            Assert.Equal(New Point(CInt(screen.Width * 0.7), CInt(screen.Height * 0.1)), New Point(program.Merlin.Left, program.Merlin.Top))
            ' Form1 sits directly left of Merlin, its right edge on his left edge and its top
            ' level with his.
            Assert.Equal(New Point(program.Merlin.Left - program.Form1.Width, program.Merlin.Top), program.Form1.Location)
            Dim captions = program.Run(Function() program.Merlin.PopupMenu().Items.Cast(Of ToolStripItem).Select(Function(item) item.Text).ToArray())
            Assert.Equal(24, captions.Length)
            Assert.Equal({"computer", "end program"}, {captions.First(), captions.Last()})
            For Each note In {"MyNotes1.txt", "MyNotes2.txt", "MyNotes3.txt"}
                Assert.True(File.Exists(Path.Combine(program.Form1.DocumentsPath, note)))
            Next
            ' RaiseClick(1), the left click, opens Form3, titled with today's date in the long
            ' date format.
            program.Run(Sub() program.Merlin.RaiseClick(1))
            Assert.Equal(Format(Now, "long date"), program.Form("Form3").Text)
        End Using
    End Sub

    <Fact>
    Public Sub HelloAndThankYouAreAnswered()
        Using program As New RunningProgram()
            ' Command returns only what was printed while the command ran, so each reply is
            ' compared whole, its closing vbLf included.
            Assert.Equal("Merlin says: Hi!" & vbLf, program.Command("hello"))
            Assert.Equal("Merlin says: You are welcome" & vbLf, program.Command("thank you"))
        End Using
    End Sub

    ''' <summary>
    ''' Folders and pages go to Process.Start, the control panel to Shell and Firefox to
    ''' ShellExecute; Mono cannot open a folder or a page, nor has Shell32.dll or control.exe,
    ''' so each call is seen by the failure it reports.
    ''' </summary>
    <Fact>
    Public Sub PlacesAreNamedAndOpened()
        Using program As New RunningProgram()
            Assert.Equal("Merlin says: documents" & vbLf, program.Command("documents"))
            ' The pattern needs the Process.Start frame directly above AxAgent1_Command, showing
            ' that the command handler made the call itself.
            Assert.Matches("Process\.Start \(System\.String fileName\)[^\n]*\n\s*at MerlinStart\.Form1\.AxAgent1_Command", program.ErrorOutput)
            Assert.Equal("Merlin says: control panel" & vbLf, program.Command("control panel"))
            Assert.Matches("Interaction\.Shell[^\n]*\n\s*at MerlinStart\.Form1\.AxAgent1_Command", program.ErrorOutput)
            ' Unlike the other places, "mozilla" makes Merlin say nothing; the call shows only
            ' through its Shell32.dll failure.
            Assert.Equal("", program.Command("mozilla"))
            Assert.Contains("Shell32.dll", program.ErrorOutput)
        End Using
    End Sub

    <Fact>
    Public Sub KeysGoToTheFocusedBox()
        Using program As New RunningProgram()
            program.Run(Sub() program.Merlin.RaiseClick(1))
            Dim box = CType(program.Form("Form3").Controls("TextBox2"), TextBox)
            ' Priming the clipboard with "before" means "words to copy" can come back only from
            ' the copy command.
            program.Run(Sub()
                            box.Text = "words to copy"
                            Clipboard.SetText("before")
                        End Sub)
            ' Focus waits until Form3 is the active form and selects the whole text, so the copy
            ' takes all of it.
            program.Focus(box)
            Assert.Equal("Merlin says: copy" & vbLf, program.Command("copy"))
            ' The command queues keystrokes instead of copying at once, so the clipboard is read
            ' only after Settle has had them handled.
            program.Settle()
            Assert.Equal("words to copy", program.Run(Function() Clipboard.GetText()))
        End Using
    End Sub

    <Fact>
    Public Sub PasteTypesTheNote()
        Using program As New RunningProgram()
            program.Run(Sub() program.Merlin.RaiseClick(1))
            Dim notes = program.Form("Form3")
            Dim target = CType(notes.Controls("TextBox3"), TextBox)
            ' The note comes from TextBox1, while the keys typed by "paste 1" land in the focused
            ' box, TextBox3; its selected text is replaced, leaving exactly "first note".
            program.Run(Sub() notes.Controls("TextBox1").Text = "first note")
            program.Focus(target)
            Assert.Equal("Merlin says: paste 1" & vbLf, program.Command("paste 1"))
            program.Settle()
            Assert.Equal("first note", program.Run(Function() target.Text))
        End Using
    End Sub

    ''' <summary>The file is made only when it is missing; Notepad is a Windows program.</summary>
    <Fact>
    Public Sub MyNotesIsMadeOnceThenOpenedInNotepad()
        Using program As New RunningProgram()
            Dim myNotes = Path.Combine(program.Form1.DocumentsPath, "myNotes.txt")
            ' Deleting the file first makes "my notes" take the branch that writes the starter
            ' text.
            File.Delete(myNotes)
            Assert.Equal("Merlin says: my notes" & vbLf, program.Command("my notes"))
            Assert.Equal("Any text you want!" & Environment.NewLine, File.ReadAllText(myNotes))
            ' ReadMyNotes hands the file to Shell, and the failure of that call leaves this trace
            ' in ErrorOutput.
            Assert.Matches("Interaction\.Shell[^\n]*\n\s*at MerlinStart\.Form1\.ReadMyNotes", program.ErrorOutput)
            ' With the file present, a second "my notes" must leave "kept" as it is, proving
            ' nothing is written over an existing file.
            File.WriteAllText(myNotes, "kept")
            program.Command("my notes")
            Assert.Equal("kept", File.ReadAllText(myNotes))
        End Using
    End Sub

    <Fact>
    Public Sub ClipboardIsRead()
        Using program As New RunningProgram()
            program.Run(Sub() Clipboard.SetText("a line to read"))
            ' Merlin announces, plays the read animation, then speaks the clipboard text as its
            ' own line.
            Assert.Equal("Merlin says: Reading clipboard:" & vbLf & "Merlin plays read" & vbLf & "Merlin says: a line to read" & vbLf,
                         program.Command("read clipboard"))
        End Using
    End Sub

    <Fact>
    Public Sub SpeechHintsOnceAndTogglesTheWindow()
        Using program As New RunningProgram()
            ' The first "speech" hides Form1 and adds the desktop hint; the second, after Merlin
            ' moves, has no hint and shows Form1 again.
            Assert.Equal("Merlin says: speech" & vbLf & "Merlin says: To show your desktop, double click me at any time" & vbLf, program.Command("speech"))
            Assert.False(program.Run(Function() program.Form1.Visible))
            program.Run(Sub() program.Merlin.MoveTo(700, 300, Nothing))
            Assert.Equal("Merlin says: speech" & vbLf, program.Command("speech"))
            program.Settle()
            Assert.True(program.Run(Function() program.Form1.Visible))
            ' Form1 comes back left of Merlin's new place: its right edge at x 700 and its top at
            ' y 300.
            Assert.Equal(New Point(700 - program.Form1.Width, 300), program.Form1.Location)
        End Using
    End Sub

    ''' <summary>Win+M goes through user32's keybd_event, which Mono does not have.</summary>
    <Fact>
    Public Sub DesktopPressesWinM()
        Using program As New RunningProgram()
            Assert.Equal("Merlin says: desktop" & vbLf, program.Command("desktop"))
            ' The frames in this order show the command handler calling Desktop, which calls
            ' keybd_event.
            Assert.Matches("keybd_event[^\n]*\n\s*at MerlinStart\.Form1\.Desktop[^\n]*\n\s*at MerlinStart\.Form1\.AxAgent1_Command", program.ErrorOutput)
            program.Run(Sub() program.Merlin.RaiseDblClick())
            ' This pattern needs the AxAgent1_DblClick frame under Desktop, which the earlier
            ' trace lacks, so only the double click's own failure meets it although ErrorOutput
            ' still holds both traces.
            Assert.Matches("at MerlinStart\.Form1\.Desktop[^\n]*\n\s*at MerlinStart\.Form1\.AxAgent1_DblClick", program.ErrorOutput)
        End Using
    End Sub

    <Fact>
    Public Sub EndProgramEndsIt()
        Using program As New RunningProgram()
            ' Ended waits up to five seconds for the program's thread, so true means Main returned
            ' after "end program".
            program.Command("end program")
            Assert.True(program.Ended())
            Assert.True(program.Form1.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub LeftClickOpensNotesOverMerlin()
        Using program As New RunningProgram()
            ' RaiseClick(2) must leave Form3 closed, which Form reports as Nothing.
            program.Run(Sub() program.Merlin.RaiseClick(2))
            Assert.Null(program.Form("Form3"))
            program.Run(Sub() program.Merlin.RaiseClick(1))
            Dim notes = program.Form("Form3")
            program.Settle()
            Assert.True(program.Run(Function() notes.Visible))
            Dim merlin = program.Merlin
            ' Form3 overlaps Merlin by 30% of his width and height from his top-left corner:
            ' Merlin at (1000, 100), 100 by 100, with a 300-wide Form3 gives (730, 130).
            Assert.Equal(New Point(CInt(merlin.Left - notes.Width + 0.3 * merlin.Width), CInt(merlin.Top + 0.3 * merlin.Height)), notes.Location)
        End Using
    End Sub

    <Fact>
    Public Sub NotesAreSavedEncryptedAndReadBack()
        Using program As New RunningProgram()
            program.Run(Sub() program.Merlin.RaiseClick(1))
            Dim notes = program.Form("Form3")
            Dim box = notes.Controls("TextBox1")
            program.Run(Sub() box.Text = "secret note")
            Assert.Equal("Merlin says: Text data is being encrypted and written to your, my documents folder, complete." & vbLf,
                         program.Run(Sub() CType(notes.Controls("btnSave"), Button).PerformClick()))
            Dim saved = File.ReadAllText(Path.Combine(program.Form1.DocumentsPath, "MyNotes1.txt"))
            Assert.NotEqual("secret note", saved)
            ' The saved text differs from the note but has one character for each of its 11.
            Assert.Equal(11, saved.Length)
            Assert.Equal("secret note", program.Run(Function() box.Text))
            program.Run(Sub() box.Text = "changed")
            ' Read decrypts the file back into TextBox1, replacing "changed".
            Assert.Equal("Merlin says: Complete" & vbLf, program.Run(Sub() CType(notes.Controls("btnRead"), Button).PerformClick()))
            Assert.Equal("secret note", program.Run(Function() box.Text))
            ' Pointing DocumentsPath at a folder that does not exist makes the next save fail; the
            ' box keeps its text either way.
            program.Run(Sub() program.Form1.DocumentsPath = Path.Combine(program.Form1.DocumentsPath, "missing"))
            Assert.Equal("Merlin says: Text data could not be written to your, my documents folder." & vbLf,
                         program.Run(Sub() CType(notes.Controls("btnSave"), Button).PerformClick()))
            Assert.Equal("secret note", program.Run(Function() box.Text))
        End Using
    End Sub

    ''' <summary>Each character moves by its position squared, wrapped into 1 to 255.</summary>
    <Fact>
    Public Sub CryptWrapsAndRoundTrips()
        Using program As New RunningProgram()
            program.Run(Sub() program.Merlin.RaiseClick(1))
            ' Form3 is cast to its own type to call crypt, whose second argument picks encrypting
            ' (True) or decrypting (False).
            Dim notes = CType(program.Form("Form3"), MerlinStart.Form3)
            Dim text = "A long line of notes, long enough to wrap past 255 and back."
            Dim crypted = program.Run(Function() notes.crypt(text, True))
            ' The first two characters move by 1 and 4, the squares of positions 1 and 2.
            Assert.Equal(Chr(Asc("A") + 1) & Chr(Asc(" ") + 4), crypted.Substring(0, 2))
            ' Position 16 moves by 256, past 255, so 255 comes off: "n" (110) goes to 366, then
            ' 111, an "o".
            Assert.Equal(Chr(Asc(text(15)) + 16 ^ 2 - 255), crypted.Substring(15, 1))
            Assert.Equal(text, program.Run(Function() notes.crypt(crypted, False)))
        End Using
    End Sub

    <Fact>
    Public Sub HideWindowLabelsHideTheirForms()
        Using program As New RunningProgram()
            program.Run(Sub() program.Merlin.RaiseClick(1))
            Dim notes = program.Form("Form3")
            ' Raise calls the protected OnMouseMove by reflection; the pointer merely passing over
            ' Label4 hides Form3.
            program.Raise(notes.Controls("Label4"), "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
            Assert.False(program.Run(Function() notes.Visible))
            program.Raise(program.Control("lblHide"), "OnClick", EventArgs.Empty)
            Assert.False(program.Run(Function() program.Form1.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub SpeechPropertiesShowTheSheet()
        Using program As New RunningProgram()
            Assert.Equal("Merlin says: In the window just opened, click on the speech input tab and set your listen key." & vbLf,
                         program.Run(Sub() CType(program.Control("Button1"), Button).PerformClick()))
            Dim sheet = program.Form("Agent Property Sheet")
            Assert.True(program.Run(Function() sheet.Visible))
            ' Close leaves the sheet hidden, and the second click shows the same form object
            ' again.
            program.Run(Sub() sheet.Close())
            Assert.False(program.Run(Function() sheet.Visible))
            Assert.Equal("Merlin says: In the window just opened, click on the speech input tab and set your listen key." & vbLf,
                         program.Run(Sub() CType(program.Control("Button1"), Button).PerformClick()))
            Assert.True(program.Run(Function() sheet.Visible))
        End Using
    End Sub

    ''' <summary>The page opens through Process.Start, which Mono cannot do; Merlin speaks after it.</summary>
    <Fact>
    Public Sub WebLinkOpensTheSite()
        Using program As New RunningProgram()
            ' Unlike command failures, this one reaches the caller through Invoke; Raise calls by
            ' reflection, so the failure comes wrapped and any exception type is accepted, while
            ' ToString carries the inner trace the pattern searches.
            Dim failure = Assert.ThrowsAny(Of Exception)(Sub() program.Raise(program.Control("lblCalbeLix"), "OnClick", EventArgs.Empty))
            Assert.Matches("Process\.Start \(System\.String fileName\)[^\n]*\n\s*at MerlinStart\.Form1\.lblCalbeLix_Click", failure.ToString())
        End Using
    End Sub

    ''' <summary>"Off" silences every speak call, and each item unticks the other.</summary>
    <Fact>
    Public Sub MerlinSpeaksOnAndOff()
        Using program As New RunningProgram()
            Dim onItem = program.MenuItem("Merlin Speaks", "On"), offItem = program.MenuItem("Merlin Speaks", "Off")
            program.Run(Sub() offItem.PerformClick())
            Assert.Equal({False, True}, program.Run(Function() {onItem.Checked, offItem.Checked}))
            Assert.Equal("", program.Command("hello"))
            ' With speech off, animations still play; only the spoken lines drop out.
            Assert.Equal("Merlin plays read" & vbLf, program.Command("read clipboard"))
            program.Run(Sub() onItem.PerformClick())
            Assert.Equal({True, False}, program.Run(Function() {onItem.Checked, offItem.Checked}))
            Assert.Equal("Merlin says: Hi!" & vbLf, program.Command("hello"))
        End Using
    End Sub

    <Fact>
    Public Sub NotesAreDraggedAsText()
        Using program As New RunningProgram()
            program.Run(Sub() program.Merlin.RaiseClick(1))
            Dim box = program.Form("Form3").Controls("TextBox1")
            Dim dropped As String = Nothing
            Dim target = program.Run(Function()
                                         ' The drop target is a window of the program's thread,
                                         ' placed by hand so the drag ends at a known point.
                                         Dim window As New Form With {.AllowDrop = True, .StartPosition = FormStartPosition.Manual, .Location = New Point(100, 600)}
                                         ' Without Copy accepted in DragEnter no DragDrop is
                                         ' raised; the drop stores its text in the captured local
                                         ' dropped.
                                         AddHandler window.DragEnter, Sub(sender, e) e.Effect = DragDropEffects.Copy
                                         AddHandler window.DragDrop, Sub(sender, e) dropped = CStr(e.Data.GetData(DataFormats.Text))
                                         window.Show()
                                         Return window
                                     End Function)
            ' Points become screen coordinates because xdotool moves the real pointer.
            Dim from = program.Run(Function() box.PointToScreen(New Point(10, 5)))
            Dim onto = program.Run(Function() target.PointToScreen(New Point(50, 50)))
            Dim pointer = Sub(action As String) Process.Start("xdotool", action).WaitForExit()
            pointer($"mousemove {from.X} {from.Y} mousedown 1")
            ' Ten steps 100 ms apart make the drag seen as movement; integer division lands step
            ' 10 exactly on the target, and from x 200 to 400 step 5 is 200 + 200 * 5 \ 10 = 300.
            For i = 1 To 10
                pointer($"mousemove {from.X + (onto.X - from.X) * i \ 10} {from.Y + (onto.Y - from.Y) * i \ 10}")
                Thread.Sleep(100)
            Next
            pointer("mouseup 1")
            ' The drop is handled on the program's thread, so Settle runs before dropped is read.
            program.Settle()
            Assert.Equal(program.Run(Function() box.Text), dropped)
        End Using
    End Sub

    ''' <summary>
    ''' Exactly one interval stays ticked; the hourly default speaks when the clock turns to the
    ''' hour, seen in the program started under a clock that reads 10:59:50.
    ''' </summary>
    <Fact>
    Public Sub TimeIsAnnouncedOnTheHour()
        Using program As New RunningProgram()
            Dim items = {"Every Hour", "Every 1/2 Hour", "Every 1/4 Hour", "Off"}.Select(Function(text) program.MenuItem("Announce Time", text)).ToArray()
            Assert.Equal({True, False, False, False}, program.Run(Function() items.Select(Function(item) item.Checked).ToArray()))
            ' Clicking in reverse, "Off" first, moves the tick through all four items; after each
            ' click only the clicked one is ticked.
            For Each clicked In items.Reverse()
                program.Run(Sub() clicked.PerformClick())
                Assert.Equal(items.Select(Function(item) item Is clicked), program.Run(Function() items.Select(Function(item) item.Checked).ToArray()))
            Next
        End Using
        ' A separate program runs under faketime with its clock just before the hour, from the
        ' folder of MerlinStart.exe, its output redirected to be read line by line.
        Dim start As New ProcessStartInfo("faketime", "-f ""@2030-01-01 10:59:50"" mono MerlinStart.exe") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Path.GetDirectoryName(GetType(MerlinStart.Form1).Assembly.Location)}
        Using merlin = Process.Start(start)
            Dim heard As New List(Of String)
            ' Lines arrive on another thread, so the list is locked here and where it is searched.
            AddHandler merlin.OutputDataReceived, Sub(sender, e)
                                                      SyncLock heard
                                                          heard.Add(e.Data)
                                                      End SyncLock
                                                  End Sub
            merlin.BeginOutputReadLine()
            ' Polls for up to 60 waits of half a second, 30 seconds, stopping once the
            ' announcement appears.
            For i = 1 To 60
                Thread.Sleep(500)
                SyncLock heard
                    If heard.Contains("Merlin says: the time is 11:00 AM") Then Exit For
                End SyncLock
            Next
            ' pkill -P ends the processes whose parent is the started one, before waiting for that
            ' one to exit.
            Process.Start("pkill", "-P " & merlin.Id).WaitForExit()
            merlin.WaitForExit()
            Assert.Contains("Merlin says: the time is 11:00 AM", heard)
        End Using
    End Sub

    <Fact>
    Public Sub ReminderIsAnnouncedOnceAtItsMinute()
        Using program As New RunningProgram()
            ' The first click on "Announce Reminder" shows Form2 and the second hides it.
            Dim menu = program.MenuItem("Announce Reminder")
            program.Run(Sub() menu.PerformClick())
            Dim reminder = program.Form("Form2")
            Dim form1 = program.Form1
            program.Settle()
            ' Form2's top-left corner lands 60% across and halfway down Form1.
            Assert.Equal(New Point(CInt(form1.Left + 0.6 * form1.Width), CInt(form1.Top + 0.5 * form1.Height)), reminder.Location)
            program.Run(Sub() menu.PerformClick())
            Assert.False(program.Run(Function() reminder.Visible))
            ' Setting the reminder and its check must fall in one minute, so from second 51 on the
            ' test waits past the turn: at second 55 it sleeps (61 - 55) * 1000 = 6000 ms,
            ' reaching second 1.
            If Now.Second > 50 Then Thread.Sleep((61 - Now.Second) * 1000)
            Dim at = Now
            program.Run(Sub()
                            menu.PerformClick()
                            reminder.Controls("TextBox1").Text = at.Hour.ToString()
                            reminder.Controls("TextBox2").Text = at.Minute.ToString()
                            reminder.Controls("TextBox4").Text = "Call home"
                            CType(reminder.Controls("btnSet"), Button).PerformClick()
                        End Sub)
            Assert.False(program.Run(Function() reminder.Visible))
            Dim box As Form = Nothing
            ' The announcement opens a window titled "Reminder", polled for up to 50 times 100 ms,
            ' five seconds.
            For i = 1 To 50
                Thread.Sleep(100)
                box = program.Form("Reminder")
                If box IsNot Nothing Then Exit For
            Next
            Assert.NotNull(box)
            ' EndsWith makes the announcement the last output: the animation, the time in h:mm tt
            ' form, then the reminder text.
            Assert.EndsWith("Merlin plays announce" & vbLf & "Merlin says: the time is " & Format(at, "h:mm tt") & vbLf & "Merlin says: Call home" & vbLf, program.Printed)
            program.Run(Sub() box.Close())
            program.Settle()
            ' Closing the reminder window clears Form2's hour, minute and text boxes.
            Assert.Equal({"", "", ""}, program.Run(Function() {"TextBox1", "TextBox2", "TextBox4"}.Select(Function(name) reminder.Controls(name).Text).ToArray()))
            ' The extra 2.5 seconds give a repeat time to appear; one "plays announce" match means
            ' it came once.
            Thread.Sleep(2500)
            Assert.Single(Text.RegularExpressions.Regex.Matches(program.Printed, "plays announce"))
        End Using
    End Sub

    ''' <summary>Timer1 ticks each minute: Merlin rests and Form3's title gets today's date.</summary>
    <Fact>
    Public Sub MinuteTickRestsMerlinAndDatesTheNotes()
        Using program As New RunningProgram()
            program.Run(Sub() program.Merlin.RaiseClick(1))
            Dim notes = program.Form("Form3")
            ' Setting the title to "yesterday" first means the date read later must come from the
            ' tick.
            program.Run(Sub() notes.Text = "yesterday")
            ' Timer1 is reached by reflection as a non-public instance property of Form1.
            Dim timer = CType(GetType(MerlinStart.Form1).GetProperty("Timer1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(program.Form1), Windows.Forms.Timer)
            Assert.Equal({True, 60000}, program.Run(Function() New Object() {timer.Enabled, timer.Interval}))
            ' Raising OnTick runs the tick handler now rather than after a minute; its only output
            ' is the rest animation.
            Assert.Equal("Merlin plays restpose" & vbLf, program.Raise(timer, "OnTick", EventArgs.Empty))
            Assert.Equal(Format(Now, "long date"), program.Run(Function() notes.Text))
        End Using
    End Sub
End Class

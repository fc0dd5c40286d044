Imports System.Drawing.Imaging
Imports System.Text.RegularExpressions

''' <summary>One test for each job of the clock (../shared/JOBS.md), then the rules they rest on.</summary>
Public Class ClockTests
    Implements IDisposable

    ''' <summary>
    ''' The form under test; each test that starts the clock stores it here so Dispose can finish it
    ''' even after a failed assertion.
    ''' </summary>
    Private form As Form1

    ''' <summary>
    ''' xUnit builds a new instance for every test, so Reset runs before each one and every test
    ''' starts from the same files.
    ''' </summary>
    Public Sub New()
        Reset()
    End Sub

    ''' <summary>
    ''' Tests that only run the program apart, such as the Exit test, never set form, hence the
    ''' Nothing check.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If form IsNot Nothing Then Finish(form)
    End Sub

    Private Function Today() As String
        ' CStr of a Date with no time part gives only the date, so Today() & " 7:05:00 AM" builds
        ' the same text as a date followed by the separately kept time text, which is how the
        ' recurrence test builds CStr(nextDate) & time.
        Return CStr(Date.Today)
    End Function

    Private Function AlarmIcons() As PictureBox()
        ' Ordered by slot, so index slot - 1 gives that slot's icon; SlotBoxes below keeps the
        ' same order.
        Return {form.aPicture, form.aPicture2, form.aPicture3, form.aPicture4, form.aPicture5}
    End Function

    Private Function SlotBoxes() As CheckBox()
        Return {form.CheckBox1, form.CheckBox2, form.CheckBox3, form.CheckBox4, form.CheckBox5}
    End Function

    ''' <summary>A small bitmap, for the background image jobs.</summary>
    Private Function BackgroundPicture() As String
        ' The bitmap is only 40 by 30, so a background that later measures 312 by 456 shows that
        ' the clock resized the image rather than keeping it as loaded.
        Dim picture = Path.Combine(Path.GetTempPath(), "clock-background.bmp")
        Using image As New Bitmap(40, 30)
            image.Save(picture, ImageFormat.Bmp)
        End Using
        Return picture
    End Function

    ' Job 1
    <Fact>
    Public Sub StartShowsMenusAndTicking12HourTime()
        form = Start()
        ' Menu texts keep their & accelerator marks, and the three top menus must appear in this
        ' order.
        Assert.Equal({"&File", "&Options", "A&bout"}, form.Menu.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text))
        ' Waiting just over a second lets at least one tick replace the label text before it is
        ' read.
        Pump(1.1)
        Dim first = form.timeLabel.Text
        Assert.Matches("^\d{1,2}/\d{1,2}/\d{4} \d{1,2}:\d{2}:\d{2} (AM|PM)$", first)
        ' The label must parse back to within one second before and two seconds after now; a label
        ' of 10:00:01 AM read at 10:00:02 gives 1 s, which is inside the range.
        Assert.InRange((DateTime.Now - CDate(first)).TotalSeconds, -1, 2)
        ' The tray icon's tip must end with the same time text as the label.
        Assert.EndsWith(first, form.NotifyIcon1.Text)
        Pump(1.1)
        ' After another 1.1 s the shown second must have moved on, so the text is refreshed on
        ' every tick rather than set once.
        Assert.NotEqual(first, form.timeLabel.Text)
    End Sub

    ' Job 2
    <Fact>
    Public Sub SavedAlarmsAndLookComeBackAtStart()
        Dim picture = BackgroundPicture()
        ' Slot 1 has "y" on its fifth line, the snooze flag, so its snooze icon sPicture must
        ' show; slot 3 has none, so sPicture3 stays hidden.
        WriteSlot(1, Today() & " 7:05:00 AM", "ring", "tea", "", "y", "", "", "", "")
        WriteSlot(3, Today() & " 9:00:00 PM", "ring", "", "", "", "", "", "", "")
        ' Four lines: the background picture path, then three colours as ARGB integers; the
        ' asserts below show red reaching the label and checkbox text, and blue reaching the label
        ' and icon backgrounds.
        File.WriteAllLines(LookFile, {picture, CStr(Color.Red.ToArgb()), CStr(Color.Blue.ToArgb()), CStr(Color.Blue.ToArgb())})
        form = Start()
        Assert.True(form.aPicture.Visible)
        Assert.False(form.CheckBox1.Enabled)
        Assert.True(form.sPicture.Visible)
        Assert.True(form.aPicture3.Visible)
        Assert.False(form.CheckBox3.Enabled)
        Assert.False(form.sPicture3.Visible)
        Assert.False(form.aPicture2.Visible)
        Assert.True(form.CheckBox2.Enabled)
        Assert.Equal(Color.Red.ToArgb(), form.timeLabel.ForeColor.ToArgb())
        Assert.Equal(Color.Blue.ToArgb(), form.timeLabel.BackColor.ToArgb())
        Assert.Equal(Color.Red.ToArgb(), form.CheckBox4.ForeColor.ToArgb())
        Assert.Equal(Color.Blue.ToArgb(), form.aPicture5.BackColor.ToArgb())
        Assert.Equal(New Size(312, 456), form.BackgroundImage.Size)
    End Sub

    ' Job 2, a settings file that cannot be opened: the clock says so and starts with the files read
    ' before it.
    <Fact>
    Public Sub AFileThatCannotBeOpenedIsToldAndTheClockStillStarts()
        WriteSlot(1, Today() & " 7:05:00 AM", "ring", "", "", "", "", "", "", "")
        ' FileShare.None keeps slot 3's file from being opened while Start runs; Answer("OK") is
        ' queued first because the clock reports the failure in a dialog that Start would
        ' otherwise wait on.
        Using held As New FileStream(SlotFile(3), FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Answer("OK")
            form = Start()
        End Using
        Assert.True(form.aPicture.Visible)
        ' The timer must still tick after the failed read.
        Dim first = form.timeLabel.Text
        Pump(1.1)
        Assert.NotEqual(first, form.timeLabel.Text)
    End Sub

    ' Job 3
    <Fact>
    Public Sub SetAlarmMenuShowsPanelOnNextFreeSlot()
        WriteSlot(1, Today() & " 7:05:00 AM", "ring", "", "", "", "", "", "", "")
        form = Start()
        ' Shrinking the clock first gives Set Alarm something to change: it must make the form 456
        ' tall and move the size tick from MenuItem16 to MenuItem17.
        form.MenuItem16.PerformClick()
        form.MenuItem5.PerformClick()
        Assert.True(form.Panel1.Visible)
        Assert.Equal(456, form.Height)
        Assert.True(form.MenuItem17.Checked)
        Assert.False(form.MenuItem16.Checked)
        ' Slot 1 is taken by the saved alarm, so the panel ticks the next free box, CheckBox2.
        Assert.False(form.CheckBox1.Checked)
        Assert.True(form.CheckBox2.Checked)
    End Sub

    ' Job 4
    <Fact>
    Public Sub SetAlarmSavesTheNineLines()
        form = Start()
        form.MenuItem5.PerformClick()
        ' The choices 7, 05 and AM give the time text " 7:05:00 AM" with its leading space, and
        ' Every week is written as recur flag "y" with option "2".
        form.ComboBox1.SelectedItem = "7"
        form.ComboBox2.SelectedItem = "05"
        form.amRadioButton.Checked = True
        form.ComboBox3.Text = "Every week"
        form.memoTextBox.Text = "tea"
        form.aButton.PerformClick()
        Dim lines = ReadSlot(1)
        Assert.Equal(Today() & " 7:05:00 AM", lines(0))
        ' The ring line may carry trailing null characters and backslash separators, so both are
        ' removed before it is compared with the default alarm_3.wav under the audio folder.
        Assert.Equal(Path.Combine(Folder, "audio", "alarm_3.wav"), lines(1).TrimEnd(ControlChars.NullChar).Replace("\", "/"))
        Assert.Equal({"tea", "", "", "y", "2"}, lines.Skip(2).Take(5))
        ' The calendar was not touched, so the date line is today.
        Assert.Equal(Date.Today, CDate(lines(7)))
        Assert.Equal(" 7:05:00 AM", lines(8))
        Assert.True(form.aPicture.Visible)
        Assert.False(form.CheckBox1.Enabled)
        Assert.False(form.Panel1.Visible)
        Assert.Equal("", form.memoTextBox.Text)
    End Sub

    ' Job 4, each slot and each recurrence: the ticked slot's own file gets the recur flag and option.
    <Fact>
    Public Sub EachSlotSavesItsOwnRecurrence()
        ' Every day appears twice so that both the first and the last free slot are checked with a
        ' recurring choice.
        Dim choices = {"This time only", "Every day", "Every week", "Every month", "Every day"}
        ' This time only writes two empty lines; day, week and month write "y" with 1, 2 and 3.
        Dim expected = {({"", ""}), ({"y", "1"}), ({"y", "2"}), ({"y", "3"}), ({"y", "1"})}
        form = Start()
        For slot = 1 To 5
            ' Each Set Alarm ticks the next free slot, so pass n of the loop fills slot n; after
            ' five passes no box is left enabled.
            form.MenuItem5.PerformClick()
            form.ComboBox3.Text = choices(slot - 1)
            form.memoTextBox.Text = "memo " & slot
            form.aButton.PerformClick()
        Next
        For slot = 1 To 5
            Dim lines = ReadSlot(slot)
            Assert.Equal("memo " & slot, lines(2))
            Assert.Equal(expected(slot - 1), lines.Skip(5).Take(2))
        Next
        Assert.False(form.CheckBox5.Enabled)
        Assert.True(form.aPicture5.Visible)
    End Sub

    ' Job 5
    <Fact>
    Public Sub AlarmRingChoiceIsShownAndSaved()
        Dim tune = Path.Combine(Path.GetTempPath(), "wake up.mp3")
        File.WriteAllText(tune, "")
        form = Start()
        form.MenuItem5.PerformClick()
        ' The file answer is queued before the link is clicked, because the click opens the file
        ' dialog.
        AnswerFile(tune)
        Raise(form.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(form.LinkLabel1.Links(0)))
        Assert.Equal("wake up.mp3", form.ringLabel.Text)
        form.aButton.PerformClick()
        Dim lines = ReadSlot(1)
        Assert.Equal(tune, lines(1).TrimEnd(ControlChars.NullChar))
        Assert.Equal(tune, lines(3))
    End Sub

    ' Job 5: a dialog closed with no file keeps no ring, and the default ring is saved.
    <Fact>
    Public Sub NoRingChosenFallsBackToTheDefault()
        form = Start()
        form.MenuItem5.PerformClick()
        AnswerFile(Nothing)
        Raise(form.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(form.LinkLabel1.Links(0)))
        Assert.Equal("", form.souLabel.Text)
        form.aButton.PerformClick()
        Assert.EndsWith("alarm_3.wav", ReadSlot(1)(1).TrimEnd(ControlChars.NullChar))
    End Sub

    ' Job 6
    <Fact>
    Public Sub CancelClearsAndHidesThePanel()
        form = Start()
        form.MenuItem5.PerformClick()
        form.memoTextBox.Text = "tea"
        form.cancButton.PerformClick()
        Assert.Equal("", form.memoTextBox.Text)
        Assert.Equal("", form.ringLabel.Text)
        Assert.False(form.Panel1.Visible)
        ' Cancel writes nothing, so slot 1's file stays empty.
        Assert.Equal("", File.ReadAllText(SlotFile(1)))
    End Sub

    ' Job 7
    <Fact>
    Public Sub TickingOneSlotUnticksTheOthers()
        form = Start()
        form.MenuItem5.PerformClick()
        Dim boxes = SlotBoxes()
        ' Ticking from CheckBox5 down means each step must untick the box ticked in the step
        ' before, starting with CheckBox1, which Set Alarm ticked.
        For Each ticked In boxes.Reverse()
            ticked.Checked = True
            Assert.Equal({ticked}, boxes.Where(Function(b) b.Checked))
        Next
    End Sub

    ' Job 8
    <Fact>
    Public Sub DueAlarmComesForwardWithTimeAndMemo()
        Dim due = SecondsAhead(2)
        WriteSlot(2, due, "ring", "tea", "", "", "", "", "", "")
        form = Start()
        ' Turning on-top off first means a TopMost of True afterwards can only come from the
        ' ringing alarm.
        form.MenuItem14.PerformClick()
        ' Five seconds covers the due time two seconds ahead, plus slack for ticking.
        Pump(5)
        Assert.True(form.Visible)
        Assert.True(form.TopMost)
        Assert.Equal(due, form.atLabel.Text)
        Assert.Equal("tea", form.memoLabel.Text)
        Assert.True(form.atLabel.Visible)
        Assert.True(form.starLabel2.Visible)
    End Sub

    ' Job 8, a late tick: the alarm rings on the first tick after the second it skipped.
    <Fact>
    Public Sub ALateTickStillRingsTheSkippedSecond()
        WriteSlot(1, SecondsAhead(2), "ring", "", "", "", "", "", "", "")
        form = Start()
        ' Stopping Timer1 for three seconds lets the due second pass with no tick; after Timer1 is
        ' re-enabled, a tick within 1.3 s must still start Timer2.
        form.Timer1.Enabled = False
        Pump(3)
        form.Timer1.Enabled = True
        Pump(1.3)
        Assert.True(form.Timer2.Enabled)
    End Sub

    ' Job 8, started as the README says: the ring is asked for every 2 s, through PlaySound for a
    ' .wav path and through MCI for any other.
    <Fact>
    Public Sub RingingAsksForTheSoundEveryTwoSeconds()
        ' The alarms are due in 4 s and the run lasts 11 s, leaving about 7 s of ringing; at one
        ' request every 2 s that is 2 to 4 requests per slot, the range asserted below.
        Dim due = SecondsAhead(4)
        WriteSlot(1, due, "/sounds/bell.mp3", "", "", "", "", "", "", "")
        ' Slot 4's ring line has no extension but its chosen ring line ends in .wav, while slot 1
        ' gives an .mp3 path, so each sound route gets one slot.
        WriteSlot(4, due, "/sounds/chime", "", "/sounds/chime.wav", "", "", "", "", "")
        Dim printed As String = Nothing
        ' The ring requests are counted in the error output that RunApart returns from the program
        ' run apart.
        Dim errors = RunApart("Try.exe", 11, printed)
        Assert.InRange(Regex.Matches(errors, "mciSendString PLAY /sounds/bell.mp3").Count, 2, 4)
        Assert.InRange(Regex.Matches(errors, "PlaySound /sounds/chime").Count, 2, 4)
    End Sub

    ' Recurrence: the date moves on by a day, a week or a month only when it is today, and Yes keeps
    ' that next date with the time text as the alarm.
    <Fact>
    Public Sub RecurringAlarmsMoveOnAndYesKeepsTheNextOne()
        Dim due = SecondsAhead(2)
        Dim tomorrow = Date.Today.AddDays(1)
        ' Slots 1 to 3 recur by day, week and month from today, and slot 4's date is tomorrow, so
        ' it must not move; the times differ so that each rewritten first line can be told apart.
        WriteSlot(1, due, "ring", "", "", "", "y", "1", Today(), " 7:00:00 AM")
        WriteSlot(2, due, "ring", "", "", "", "y", "2", Today(), " 8:00:00 AM")
        WriteSlot(3, due, "ring", "", "", "", "y", "3", Today(), " 9:00:00 AM")
        WriteSlot(4, due, "ring", "", "", "", "y", "1", CStr(tomorrow), " 10:00:00 AM")
        ' Slot 5's file still ends with a line left from a longer save, which the rewrite drops.
        WriteSlot(5, due, "ring", "", "", "", "y", "2", Today(), " 11:00:00 AM", due)
        form = Start()
        Pump(5)
        Dim pictures = AlarmIcons()
        For Each picture In pictures
            ' Yes is queued before each icon click, and the icon must stay shown because the
            ' recurring alarm is kept.
            Answer("Yes")
            Raise(picture, "OnClick", EventArgs.Empty)
            Assert.True(picture.Visible)
        Next
        ' Monthly recurrence is compared with AddMonths, so 31 January expects the last day of
        ' February rather than a fixed 30 days later.
        Dim nextDates = {Date.Today.AddDays(1), Date.Today.AddDays(7), Date.Today.AddMonths(1), tomorrow, Date.Today.AddDays(7)}
        Dim times = {" 7:00:00 AM", " 8:00:00 AM", " 9:00:00 AM", " 10:00:00 AM", " 11:00:00 AM"}
        For slot = 1 To 5
            Dim lines = ReadSlot(slot)
            Assert.Equal(CStr(nextDates(slot - 1)) & times(slot - 1), lines(0))
            Assert.Equal(nextDates(slot - 1), CDate(lines(7)))
            Assert.Equal("y", lines(5))
            ' Nine lines are expected even for slot 5, whose extra tenth line must be gone after
            ' the rewrite.
            Assert.Equal(9, lines.Length)
        Next
        ' CheckBox1 stays disabled because slot 1 still holds an alarm.
        Assert.False(form.CheckBox1.Enabled)
        Assert.False(form.starLabel.Visible)
    End Sub

    ' Jobs 9 and 10: one press of the space bar snoozes every ringing alarm by the chosen length,
    ' and leaves the alarm just set from the panel as it was.
    <Fact>
    Public Sub SpaceSnoozesEveryRingingAlarmByTheChosenLength()
        ' Due in 3 s, so all four alarms ring together during the 5 s pump below.
        Dim due = SecondsAhead(3)
        For slot = 1 To 4
            WriteSlot(slot, due, "ring", "tea", "", "", "", "", "", "")
        Next
        form = Start()
        ' MenuItem22 is the length the range check below expects, 15 minutes.
        form.MenuItem22.PerformClick()
        form.MenuItem5.PerformClick()
        ' Setting slot 5 for tomorrow keeps it from ringing with the others, so only slots 1 to 4
        ' should be snoozed.
        form.calMonth.SetDate(Date.Today.AddDays(1))
        form.memoTextBox.Text = "later"
        ' Focus stays on aButton when the space bar is pressed; slot 5 keeping "later" and an
        ' empty snooze line shows the press did not set that alarm again.
        form.aButton.Focus()
        form.aButton.PerformClick()
        Pump(5)
        SendKeys.SendWait(" ")
        Pump(0.2)
        For slot = 1 To 4
            Dim lines = ReadSlot(slot)
            ' The new time is 15 minutes after the key press, and 0.2 s has been pumped since, so
            ' it lies between 14.9 and 15 minutes from the moment of reading.
            Assert.InRange((CDate(lines(0)) - DateTime.Now).TotalMinutes, 14.9, 15)
            ' Ring and memo are kept, the chosen ring line stays empty and the snooze flag becomes
            ' "y".
            Assert.Equal({"ring", "tea", "", "y"}, lines.Skip(1).Take(4))
        Next
        Assert.Equal({"later", ""}, {ReadSlot(5)(2), ReadSlot(5)(4)})
        Assert.True(form.sPicture.Visible)
        Assert.True(form.sPicture4.Visible)
        ' The hidden starLabel3 and atLabel show that the snooze also ended the ringing display.
        Assert.False(form.starLabel3.Visible)
        Assert.False(form.atLabel.Visible)
    End Sub

    ' Job 10
    <Fact>
    Public Sub SnoozeLengthsAreCheckedOneAtATime()
        form = Start()
        Dim lengths = {form.MenuItem20, form.MenuItem21, form.MenuItem22, form.MenuItem23}
        Assert.Equal({form.MenuItem20}, lengths.Where(Function(m) m.Checked))
        ' Clicking from the last length to the first means each click must clear the one checked
        ' just before.
        For Each chosen In lengths.Reverse()
            chosen.PerformClick()
            Assert.Equal({chosen}, lengths.Where(Function(m) m.Checked))
        Next
    End Sub

    ' Job 11: a one-time alarm, and No on a recurring one, clear the slot, its file and its checkbox.
    <Fact>
    Public Sub TurningAnAlarmOffClearsTheSlot()
        Dim due = SecondsAhead(2)
        WriteSlot(1, due, "ring", "tea", "", "", "", "", "", "")
        WriteSlot(2, due, "ring", "tea", "", "", "", "", "", "")
        ' Slots 3 and 4 recur and need No to clear; slots 1, 2 and 5 are one-time alarms and must
        ' clear on the click alone.
        WriteSlot(3, due, "ring", "tea", "", "", "y", "1", Today(), " 7:00:00 AM")
        WriteSlot(4, due, "ring", "tea", "", "", "y", "2", Today(), " 7:00:00 AM")
        WriteSlot(5, due, "ring", "tea", "", "", "", "", "", "")
        form = Start()
        Pump(5)
        Dim pictures = AlarmIcons()
        Dim boxes = SlotBoxes()
        For slot = 1 To 5
            If slot = 3 OrElse slot = 4 Then Answer("No")
            Raise(pictures(slot - 1), "OnClick", EventArgs.Empty)
            Assert.False(pictures(slot - 1).Visible)
            Assert.True(boxes(slot - 1).Enabled)
            Dim lines = ReadSlot(slot)
            ' A cleared slot is written as seven empty lines, a date line that parses to
            ' Date.MinValue and a ninth line.
            Assert.Equal({"", "", "", "", "", "", ""}, lines.Take(7))
            Assert.Equal(Date.MinValue, CDate(lines(7)))
            Assert.Equal(9, lines.Length)
        Next
        Assert.False(form.starLabel.Visible)
        Assert.False(form.memoLabel.Visible)
        ' The extra 2.5 s lets more ticks pass, so slot 5's star must stay hidden after them, not
        ' only right after the click.
        Pump(2.5)
        Assert.False(form.starLabel5.Visible)
    End Sub

    ' Job 12
    <Fact>
    Public Sub HoveringAnIconShowsItsAlarm()
        For slot = 1 To 5
            ' Slot n is set for n:00 PM today with memo n, so each hover can be matched to its own
            ' slot.
            WriteSlot(slot, Today() & " " & slot & ":00:00 PM", "ring", "memo " & slot, "", "", "", "", "", "")
        Next
        form = Start()
        Dim pictures = AlarmIcons()
        For slot = 1 To 5
            Raise(pictures(slot - 1), "OnMouseHover", EventArgs.Empty)
            Assert.Equal(Today() & " " & slot & ":00:00 PM", form.atLabel.Text)
            Assert.Equal("memo " & slot, form.memoLabel.Text)
            Assert.True(form.memoLabel.Visible)
            ' Leaving the icon hides both labels again before the next icon is hovered.
            Raise(pictures(slot - 1), "OnMouseLeave", EventArgs.Empty)
            Assert.False(form.atLabel.Visible)
            Assert.False(form.memoLabel.Visible)
        Next
    End Sub

    ' Job 13
    <Fact>
    Public Sub ClockColoursApplyAcrossTheForm()
        form = Start()
        ' Each dialog's colour is set and its answer queued before the menu click that opens it.
        form.ColorDialog2.Color = Color.Red
        Answer("OK")
        form.MenuItem9.PerformClick()
        form.ColorDialog1.Color = Color.Navy
        Answer("Cancel")
        form.MenuItem10.PerformClick()
        ' The text colour must reach the label, the checkboxes and the link colour; the back
        ' colour must reach the label, the panel and the snooze icon backgrounds.
        Assert.Equal(Color.Red.ToArgb(), form.timeLabel.ForeColor.ToArgb())
        Assert.Equal(Color.Red.ToArgb(), form.CheckBox5.ForeColor.ToArgb())
        Assert.Equal(Color.Red.ToArgb(), form.LinkLabel1.LinkColor.ToArgb())
        Assert.Equal(Color.Navy.ToArgb(), form.timeLabel.BackColor.ToArgb())
        Assert.Equal(Color.Navy.ToArgb(), form.Panel1.BackColor.ToArgb())
        Assert.Equal(Color.Navy.ToArgb(), form.sPicture4.BackColor.ToArgb())
    End Sub

    ' Job 14
    <Fact>
    Public Sub BackgroundImageIsStretchedAndRemoved()
        Dim picture = BackgroundPicture()
        form = Start()
        ' The file answer is queued before MenuItem11 opens the dialog, so the dialog returns the
        ' 40 by 30 picture.
        AnswerFile(picture)
        form.MenuItem11.PerformClick()
        Assert.Equal(New Size(312, 456), form.BackgroundImage.Size)
        form.MenuItem12.PerformClick()
        Assert.Null(form.BackgroundImage)
    End Sub

    ' Job 15
    <Fact>
    Public Sub OnTopOrNotKeepsBothMenusChecked()
        form = Start()
        form.MenuItem14.PerformClick()
        Assert.False(form.TopMost)
        ' The context menu holds the same commands at positions 6 and 7, and their checks must
        ' follow the main menu's.
        Assert.Equal({True, False, True, False}, {form.MenuItem14.Checked, form.MenuItem15.Checked, form.ContextMenu.MenuItems(6).Checked, form.ContextMenu.MenuItems(7).Checked})
        form.MenuItem15.PerformClick()
        Assert.True(form.TopMost)
        Assert.Equal({False, True, False, True}, {form.MenuItem14.Checked, form.MenuItem15.Checked, form.ContextMenu.MenuItems(6).Checked, form.ContextMenu.MenuItems(7).Checked})
    End Sub

    ' Job 16
    <Fact>
    Public Sub ClockSizeKeepsBothMenusChecked()
        form = Start()
        form.MenuItem16.PerformClick()
        Assert.Equal(125, form.Height)
        ' Positions 9 and 8 of the context menu mirror MenuItem16 and MenuItem17 in that order,
        ' matching the list in the right-click test.
        Assert.Equal({True, False, True, False}, {form.MenuItem16.Checked, form.MenuItem17.Checked, form.ContextMenu.MenuItems(9).Checked, form.ContextMenu.MenuItems(8).Checked})
        form.MenuItem17.PerformClick()
        Assert.Equal(456, form.Height)
        Assert.Equal({False, True, False, True}, {form.MenuItem16.Checked, form.MenuItem17.Checked, form.ContextMenu.MenuItems(9).Checked, form.ContextMenu.MenuItems(8).Checked})
    End Sub

    ' Job 17
    <Fact>
    Public Sub TrayHidesTheClockAndItsIconBringsItBack()
        form = Start()
        ' Turning on-top off first shows that bringing the clock back from the tray sets TopMost
        ' and the MenuItem15 check again.
        form.MenuItem14.PerformClick()
        form.MenuItem13.PerformClick()
        Pump(1.5)
        Assert.False(form.Visible)
        Raise(form.NotifyIcon1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Pump(0.5)
        Assert.True(form.Visible)
        Assert.Equal(FormWindowState.Normal, form.WindowState)
        Assert.True(form.TopMost)
        Assert.True(form.MenuItem15.Checked)
    End Sub

    ' Job 18
    <Fact>
    Public Sub RightClickMenuOffersTheMainMenuCommands()
        form = Start()
        ' In the right-click menu MenuItem17 comes before MenuItem16, so index 8 is the tall size
        ' and index 9 the short one.
        Dim commands = {form.MenuItem5, form.MenuItem9, form.MenuItem10, form.MenuItem11, form.MenuItem12, form.MenuItem13,
                        form.MenuItem14, form.MenuItem15, form.MenuItem17, form.MenuItem16, form.MenuItem8, form.MenuItem2}
        Assert.Equal(commands.Select(Function(m) m.Text), form.ContextMenu.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text))
        form.ContextMenu.MenuItems(9).PerformClick()
        Assert.Equal(125, form.Height)
        form.ContextMenu.MenuItems(0).PerformClick()
        Assert.True(form.Panel1.Visible)
    End Sub

    ' Job 19, closing the window: the look is saved and read back at the next start.
    <Fact>
    Public Sub ClosingSavesTheLookForTheNextStart()
        form = Start()
        form.ColorDialog2.Color = Color.Red
        Answer("OK")
        form.MenuItem9.PerformClick()
        form.Close()
        ' With no background set, the first line is empty; LightGreen fills the last two colour
        ' lines, the same default the empty-file test finds on the label background.
        Assert.Equal({"", CStr(Color.Red.ToArgb()), CStr(Color.LightGreen.ToArgb()), CStr(Color.LightGreen.ToArgb())}, File.ReadAllLines(LookFile))
        form = Start()
        Assert.Equal(Color.Red.ToArgb(), form.timeLabel.ForeColor.ToArgb())
    End Sub

    ' Job 19, File > Exit: run apart, since Exit ends the process.
    <Fact>
    Public Sub ExitSavesTheLookAndEndsTheProgram()
        File.WriteAllLines(LookFile, {"", CStr(Color.Red.ToArgb()), CStr(Color.Navy.ToArgb()), CStr(Color.Navy.ToArgb())})
        Dim printed As String = Nothing
        RunApart("Try.Tests.exe", 20, printed)
        Assert.Equal("", printed)
        ' Exit must write the same red and navy back, so the look file ends exactly as it was
        ' written.
        Assert.Equal({"", CStr(Color.Red.ToArgb()), CStr(Color.Navy.ToArgb()), CStr(Color.Navy.ToArgb())}, File.ReadAllLines(LookFile))
    End Sub

    ' Job 20
    <Fact>
    Public Sub InstructionsShowAWelcomeAndEachTopic()
        form = Start()
        Dim welcome As String = Nothing
        Dim texts As New List(Of String)
        ' The handler is registered before the menu click, because the click opens the window that
        ' the handler reads and closes.
        WhenDialog(
            Sub(help)
                Dim instructions = DirectCast(help, Form2)
                welcome = instructions.Label2.Text
                ' Selecting each topic in turn records the text Label2 shows for it; the texts
                ' must be 11 different ones, none equal to the welcome.
                For Each topic In instructions.ListBox1.Items
                    instructions.ListBox1.SelectedItem = topic
                    texts.Add(instructions.Label2.Text)
                Next
                help.Close()
            End Sub)
        form.MenuItem8.PerformClick()
        Assert.StartsWith("Thank you", welcome)
        Assert.Equal(11, texts.Distinct().Count())
        Assert.DoesNotContain(welcome, texts)
    End Sub

    ' Job 21
    <Fact>
    Public Sub CalendarKeepsPastDatesOut()
        form = Start()
        form.MenuItem5.PerformClick()
        form.calMonth.SetDate(Date.Today.AddDays(3))
        ' Setting a date three days ahead must leave MinDate at today, so days before today cannot
        ' be picked.
        Assert.Equal(Date.Today, form.calMonth.MinDate)
    End Sub

    ' Empty files read as no alarm and default colours; a file with only its first line still
    ' holds an alarm, without snooze.
    <Fact>
    Public Sub EmptyOrShortFilesReadAsNoAlarmAndDefaultColours()
        ' Only slot 5 gets a file, holding just the alarm line; nothing is written for the other
        ' slots or the look, which must read as black on light green with no background.
        File.WriteAllText(SlotFile(5), Today() & " 7:00:00 AM")
        form = Start()
        Assert.DoesNotContain(AlarmIcons().Take(4), Function(p) p.Visible)
        Assert.True(form.CheckBox4.Enabled)
        Assert.True(form.aPicture5.Visible)
        Assert.False(form.sPicture5.Visible)
        Assert.False(form.CheckBox5.Enabled)
        Assert.Equal(Color.Black.ToArgb(), form.timeLabel.ForeColor.ToArgb())
        Assert.Equal(Color.LightGreen.ToArgb(), form.timeLabel.BackColor.ToArgb())
        Assert.Null(form.BackgroundImage)
    End Sub

    ' The nine-line file: what Set Alarm, snooze, Yes and No write is what the next start reads back.
    <Fact>
    Public Sub WhatTheClockWritesComesBackAtTheNextStart()
        Dim due = SecondsAhead(2)
        ' Slots 2 and 3 recur daily and slot 5 is a one-time alarm, all due in 2 s; slot 1 is then
        ' set from the panel for tomorrow, so it does not ring.
        WriteSlot(2, due, "ring", "", "", "", "y", "1", Today(), " 7:00:00 AM")
        WriteSlot(3, due, "ring", "", "", "", "y", "1", Today(), " 7:00:00 AM")
        WriteSlot(5, due, "ring", "", "", "", "", "", "", "")
        form = Start()
        form.MenuItem5.PerformClick()
        form.calMonth.SetDate(Date.Today.AddDays(1))
        form.aButton.PerformClick()
        Pump(5)
        Answer("No")
        ' No clears slot 2, Yes moves slot 3 to tomorrow, and the space key then snoozes what is
        ' still ringing, slot 5.
        Raise(form.aPicture2, "OnClick", EventArgs.Empty)
        Answer("Yes")
        Raise(form.aPicture3, "OnClick", EventArgs.Empty)
        Raise(form, "OnKeyDown", New KeyEventArgs(Keys.Space))
        ' The first form is finished before the second Start, so the second form reads back only
        ' what the first one wrote.
        Finish(form)
        form = Start()
        ' Slots 1, 3 and 5 hold alarms, so their icons show and their boxes are disabled; only
        ' slot 5 carries the snooze flag.
        Assert.Equal({True, False, True, False, True}, AlarmIcons().Select(Function(p) p.Visible))
        Assert.Equal({False, True, False, True, False}, SlotBoxes().Select(Function(b) b.Enabled))
        Assert.Equal({False, False, False, False, True}, {form.sPicture, form.sPicture2, form.sPicture3, form.sPicture4, form.sPicture5}.Select(Function(p) p.Visible))
    End Sub
End Class

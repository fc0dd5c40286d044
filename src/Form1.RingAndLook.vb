' Handles the alarm slots' icons and ringing timers, the color and background menus, and the
' settings saved on close. Each slot has its own fields: time text, sound, memo, sound path,
' snooze, recur flag, recur option, date and time suffix. A slot's timer tick shows its labels,
' plays its sound through PlaySound or MCI, and moves its date forward by a day, a week or a month
' when a recur option is set and the date is today. Clicking the slot's icon stops and closes the
' MCI sound and stops the timer, then either keeps the recurring alarm or clears the slot,
' rewriting the slot's file as nine lines in a fixed order. atLabel and memoLabel are shared by
' every slot, so whichever hover or tick ran last decides what they show.
Imports System.IO


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the shared labels with slot one's alarm text and memo before showing them; the slot
    ''' two hover and the timer ticks write into the same two labels.
    ''' </summary>
    Private Sub aPicture_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles aPicture.MouseHover
        atLabel.Text = ala
        memoLabel.Text = memo
        atLabel.Visible = True
        memoLabel.Visible = True

    End Sub

    ''' <summary>
    ''' Only hides the shared labels and leaves their text, which the next hover or tick overwrites.
    ''' </summary>
    Private Sub aPicture_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles aPicture.MouseLeave
        atLabel.Visible = False
        memoLabel.Visible = False


    End Sub
 
    ''' <summary>
    ''' Each date change resets MinDate to the calendar's TodayDate, so days before today cannot be
    ''' selected.
    ''' </summary>
    Private Sub calMonth_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles calMonth.DateChanged
        calMonth.MinDate = calMonth.TodayDate


    End Sub

    ''' <summary>
    ''' Checking this box unchecks the other four, so at most one is checked. The boxes it clears
    ''' raise their own CheckedChanged, but being unchecked they do nothing, so the handlers do not
    ''' loop.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If (CheckBox1.Checked = True) Then
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False

        End If

    End Sub

    ''' <summary>
    ''' Same exclusion rule as CheckBox1, applied from the second box.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If (CheckBox2.Checked = True) Then
            CheckBox1.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False

        End If

    End Sub
 
    ''' <summary>
    ''' Stops slot two's ringing and decides whether the slot survives. With reac2 "y" the user may
    ''' keep the recurrence; otherwise the slot is cleared. Each path rewrites the file at Alarm2 so
    ''' it matches the fields in memory.
    ''' </summary>
    Private Sub aPicture2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles aPicture2.Click


        'KILLS ALARM HERE
        ' A zero-length return buffer means no reply text is requested from MCI.
        mciSendString("STOP " + sou2, String.Empty, 0, 0)


        ' CLOSE after STOP releases the MCI device named by sou2.
        mciSendString("CLOSE " + sou2, String.Empty, 0, 0)

        sPicture2.Visible = False
        atLabel.Visible = False
        memoLabel.Visible = False
        starLabel2.Visible = False
        ' Disabling Timer3 ends the repeated ticks that replay the sound.
        Timer3.Enabled = False

        Dim args As DialogResult

        ' Only the exact value "y" offers to keep the alarm. The message shows dy2 and tim3 as the
        ' last Timer3 tick left them, so it names the next occurrence, not the one that just rang.
        If reac2 = "y" Then

            args = MsgBox("This alarm is set to recur " + dy2 + " " + CStr(tim3) + tim4 + ". Would you like to keep this setting?", MsgBoxStyle.YesNo, "Fenleza - Desk Clock Pro v1.0.1")
            If args = DialogResult.Yes Then


                ' Rebuilding ala2 from the advanced date and tim4 makes the hover label show the
                ' next occurrence.
                ala2 = tim3 & tim4
                sou2 = sou2
                memo2 = memo2
                lpath2 = lpath2
                snooze2 = snooze2
                reac2 = reac2
                opt2 = opt2

                ' The icon stays visible to mark that slot two still holds an alarm, while the
                ' ringing markers are hidden.
                Timer3.Enabled = False
                aPicture2.Visible = True
                starLabel2.Visible = False
                sPicture2.Visible = False
                atLabel.Visible = False
                memoLabel.Visible = False

                ' FileMode.Create replaces any previous content, and FileShare.None blocks other
                ' opens until the stream is closed. The nine lines must stay in this order: time
                ' text, sound, memo, sound path, snooze, recur flag, recur option, date, time
                ' suffix.
                Dim stream2 As New FileStream(Alarm2, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
                Dim writer2 As New StreamWriter(stream2)

                writer2.WriteLine(ala2)
                writer2.WriteLine(sou2)
                writer2.WriteLine(memo2)
                writer2.WriteLine(lpath2)
                writer2.WriteLine(snooze2)
                writer2.WriteLine(reac2)
                writer2.WriteLine(opt2)
                writer2.WriteLine(tim3)
                writer2.WriteLine(tim4)
                writer2.Flush()
                writer2.Close()
                stream2.Close()
                ' CheckBox2 stays disabled while slot two keeps an alarm, and it is enabled again
                ' wherever the slot is cleared.
                CheckBox2.Enabled = False


            Else
                ' Declining clears every slot two field, including dy2, and writes the blank
                ' values so the file reads back as an empty slot.
                ala2 = ""
                sou2 = ""
                memo2 = ""
                lpath2 = ""
                snooze2 = ""
                reac2 = ""
                opt2 = ""
                tim3 = Nothing
                tim4 = ""
                dy2 = ""

                aPicture2.Visible = False
                sPicture2.Visible = False
                atLabel.Visible = False
                memoLabel.Visible = False
                starLabel2.Visible = False


                Dim stream2 As New FileStream(Alarm2, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
                Dim writer2 As New StreamWriter(stream2)

                writer2.WriteLine(ala2)
                writer2.WriteLine(sou2)
                writer2.WriteLine(memo2)
                writer2.WriteLine(lpath2)
                writer2.WriteLine(snooze2)
                writer2.WriteLine(reac2)
                writer2.WriteLine(opt2)
                writer2.WriteLine(tim3)
                writer2.WriteLine(tim4)
                writer2.Flush()
                writer2.Close()
                stream2.Close()
                CheckBox2.Enabled = True
            End If

        End If


        '           "n"    NOT SPECIFYING recur
        If reac2 = "" Then
            ' This block runs for an alarm that never recurred, and also right after the decline
            ' branch above, because that branch set reac2 to an empty string; in that case the
            ' same blank file is written a second time. Any other reac2 value, such as "n", leaves
            ' the fields and the file untouched.
            ala2 = ""
            sou2 = ""
            memo2 = ""
            lpath2 = ""
            snooze2 = ""
            reac2 = ""
            opt2 = ""
            tim3 = Nothing
            tim4 = ""
            dy2 = ""
            Timer3.Enabled = False
            aPicture2.Visible = False
            sPicture2.Visible = False
            atLabel.Visible = False
            memoLabel.Visible = False
            starLabel2.Visible = False


            Dim stream2 As New FileStream(Alarm2, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Dim writer2 As New StreamWriter(stream2)

            writer2.WriteLine(ala2)
            writer2.WriteLine(sou2)
            writer2.WriteLine(memo2)
            writer2.WriteLine(lpath2)
            writer2.WriteLine(snooze2)
            writer2.WriteLine(reac2)
            writer2.WriteLine(opt2)
            writer2.WriteLine(tim3)
            writer2.WriteLine(tim4)
            writer2.Flush()
            writer2.Close()
            stream2.Close()
            CheckBox2.Enabled = True
        End If


    End Sub


    ''' <summary>
    ''' Hover for slot two, using ala2 and memo2 in the same shared labels as slot one.
    ''' </summary>
    Private Sub aPicture2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles aPicture2.MouseHover
        atLabel.Text = ala2
        memoLabel.Text = memo2
        atLabel.Visible = True
        memoLabel.Visible = True

    End Sub

    Private Sub aPicture2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles aPicture2.MouseLeave
        atLabel.Visible = False
        memoLabel.Visible = False


    End Sub


    ''' <summary>
    ''' Runs on every Timer3 interval while slot two rings. It shows the slot's labels and star,
    ''' starts the sound and, for a recurring option, moves tim3 to the next occurrence.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        atLabel.Text = ala2
        memoLabel.Text = memo2
        atLabel.Visible = True
        memoLabel.Visible = True
        starLabel2.Visible = True
        sPicture2.Visible = False

        ' The extension comparison is case-sensitive, so a path ending in ".WAV" takes the MCI
        ' branch. lpath2 only chooses the method; the name played in both branches is sou2.
        If Path.GetExtension(lpath2) = ".wav" Then
            ' Flags of 0 make PlaySound play synchronously, so this handler and the form wait
            ' until the sound ends.
            PlaySound(sou2, 0, 0)

        Else

            MciSendString("PLAY " + sou2, "", 0, 0)


        End If

        ' Option "1" adds one day, "2" seven days and "3" one calendar month, each only when tim3
        ' equals Date.Today, which carries no time of day, so a tim3 with a time part never
        ' matches. Once a tick moves the date, later ticks that day no longer match, so the date
        ' advances once per ring.
        If opt2 = "1" Then
            If tim3 = Date.Today Then
                tim3 = tim3.AddDays(1)
                dy2 = "Tommorrow"
            Else
                tim3 = tim3
            End If
        End If

        If opt2 = "2" Then
            If tim3 = Date.Today Then
                tim3 = tim3.AddDays(7)
                dy2 = "Next Week"
            Else
                tim3 = tim3
            End If
        End If


        If opt2 = "3" Then
            If tim3 = Date.Today Then
                ' AddMonths clamps to the month's last day: an alarm on the 31st moves to the 30th
                ' in a 30-day month and stays on the 30th afterward.
                tim3 = tim3.AddMonths(1)
                dy2 = "Next Month"
            Else
                tim3 = tim3
            End If
        End If


    End Sub
    ''' <summary>
    ''' Applies the chosen text color to timeLabel and copies it to the other labels, check boxes,
    ''' radio buttons, buttons and link. ShowDialog's result is not checked, so Cancel reapplies the
    ''' Color the dialog already holds.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        ColorDialog2.ShowDialog()

        timeLabel.ForeColor = ColorDialog2.Color
        atLabel.ForeColor = timeLabel.ForeColor
        CheckBox1.ForeColor = timeLabel.ForeColor
        CheckBox2.ForeColor = timeLabel.ForeColor
        CheckBox3.ForeColor = timeLabel.ForeColor
        CheckBox4.ForeColor = timeLabel.ForeColor
        CheckBox5.ForeColor = timeLabel.ForeColor
        amRadioButton.ForeColor = timeLabel.ForeColor
        pmRadioButton.ForeColor = timeLabel.ForeColor
        aButton.ForeColor = timeLabel.ForeColor
        cancButton.ForeColor = timeLabel.ForeColor
        LinkLabel1.LinkColor = timeLabel.ForeColor
        memoLabel.ForeColor = timeLabel.ForeColor
        memLabel.ForeColor = timeLabel.ForeColor
        ringLabel.ForeColor = timeLabel.ForeColor
        starLabel.ForeColor = timeLabel.ForeColor
        starLabel2.ForeColor = timeLabel.ForeColor
        starLabel3.ForeColor = timeLabel.ForeColor
        starLabel4.ForeColor = timeLabel.ForeColor
        starLabel5.ForeColor = timeLabel.ForeColor
        reLabel.ForeColor = timeLabel.ForeColor


    End Sub

    ''' <summary>
    ''' Same pattern for the background color, spread over the panel, labels and all ten slot
    ''' pictures. The Closing handler saves timeLabel's and atLabel's BackColor, which this handler
    ''' makes equal.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        ColorDialog1.ShowDialog()
        timeLabel.BackColor = ColorDialog1.Color

        atLabel.BackColor = timeLabel.BackColor

        Panel1.BackColor = timeLabel.BackColor
        memoLabel.BackColor = timeLabel.BackColor
        aPicture.BackColor = timeLabel.BackColor
        aPicture2.BackColor = timeLabel.BackColor
        aPicture3.BackColor = timeLabel.BackColor
        aPicture4.BackColor = timeLabel.BackColor
        aPicture5.BackColor = timeLabel.BackColor
        sPicture.BackColor = timeLabel.BackColor
        sPicture2.BackColor = timeLabel.BackColor
        sPicture3.BackColor = timeLabel.BackColor
        sPicture4.BackColor = timeLabel.BackColor
        sPicture5.BackColor = timeLabel.BackColor
        starLabel.BackColor = timeLabel.BackColor
        starLabel2.BackColor = timeLabel.BackColor
        starLabel3.BackColor = timeLabel.BackColor
        starLabel4.BackColor = timeLabel.BackColor
        starLabel5.BackColor = timeLabel.BackColor
        reLabel.BackColor = timeLabel.BackColor
        ringLabel.BackColor = timeLabel.BackColor


    End Sub

    Private Sub MenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        ' The dialog opens in the backgrounds folder beside the executable. An empty FileName
        ' means no file was picked, so the current image is kept.
        OpenFileDialog2.InitialDirectory = Application.StartupPath + "\backgrounds"
        OpenFileDialog2.Filter = "Image Files(*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF"
        OpenFileDialog2.ShowDialog()

        If OpenFileDialog2.FileName = "" Then


            Me.BackgroundImage = Me.BackgroundImage
        Else

            fa = OpenFileDialog2.FileName

            ' The full-size image is cloned into org, and a 312 by 456 copy becomes the
            ' background, so org keeps the original size while the form shows the scaled copy.
            Me.BackgroundImage = New Bitmap(fa)
            org = CType(Me.BackgroundImage.Clone(), Bitmap)
            Me.BackgroundImage = New Bitmap(org, 312, 456)

        End If

    End Sub

    Private Sub MenuItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        ' Clearing fa as well makes the Closing handler save an empty first line.
        Me.BackgroundImage = Nothing
        fa = ""

    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Hiding the tray icon before the form goes away keeps it from lingering in the
        ' notification area.
        NotifyIcon1.Visible = False
        Dim stream As New FileStream(bgp, FileMode.Create, FileAccess.Write, FileShare.None)
        Dim writer As New StreamWriter(stream)

        ' ToArgb packs alpha, red, green and blue into one Int32, so opaque colors come out
        ' negative: opaque white is written as -1.
        b(0) = timeLabel.ForeColor.ToArgb()
        b(1) = timeLabel.BackColor.ToArgb()
        b(2) = atLabel.BackColor.ToArgb()

        ' Four lines in fixed order: fa, timeLabel foreground, timeLabel background, atLabel
        ' background. A reader of bgp must take them in this order.
        writer.WriteLine(fa)
        writer.WriteLine(b(0))
        writer.WriteLine(b(1))
        writer.WriteLine(b(2))
        writer.Flush()
        writer.Close()
        stream.Close()

    End Sub


    ''' <summary>
    ''' Discards the pending entry by clearing the sound and ring labels and the memo box, then
    ''' hides the panel that holds them.
    ''' </summary>
    Private Sub cancButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cancButton.Click
        souLabel.Text = ""
        ringLabel.Text = ""
        memoTextBox.Text = ""
        Panel1.Visible = False

    End Sub


    ''' <summary>
    ''' Same exclusion rule as CheckBox1, applied from the third box.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (CheckBox3.Checked = True) Then
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False

        End If

    End Sub


    ''' <summary>
    ''' Same exclusion rule, applied from the fourth box.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (CheckBox4.Checked = True) Then
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox5.Checked = False

        End If

    End Sub


    ''' <summary>
    ''' Same exclusion rule, applied from the fifth box.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (CheckBox5.Checked = True) Then
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False

        End If

    End Sub

    ''' <summary>
    ''' Slot three's counterpart of Timer3_Tick: it uses ala3, memo3, sou3, lpath3 and opt3, with
    ''' tim5 as the date and dy3 as the text for the next occurrence. The same today-only,
    ''' once-per-ring advance applies.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer4.Tick

        atLabel.Text = ala3
        memoLabel.Text = memo3
        atLabel.Visible = True
        memoLabel.Visible = True
        starLabel3.Visible = True
        sPicture3.Visible = False
        If Path.GetExtension(lpath3) = ".wav" Then
            PlaySound(sou3, 0, 0)

        Else

            MciSendString("PLAY " + sou3, "", 0, 0)


        End If

        If opt3 = "1" Then
            If tim5 = Date.Today Then
                tim5 = tim5.AddDays(1)
                dy3 = "Tommorrow"
            Else
                tim5 = tim5
            End If
        End If

        If opt3 = "2" Then
            If tim5 = Date.Today Then
                tim5 = tim5.AddDays(7)
                dy3 = "Next Week"
            Else
                tim5 = tim5
            End If
        End If


        If opt3 = "3" Then
            If tim5 = Date.Today Then
                tim5 = tim5.AddMonths(1)
                dy3 = "Next Month"
            Else
                tim5 = tim5
            End If
        End If

    End Sub

    ''' <summary>
    ''' Slot four's counterpart, driven by opt4 and advancing tim7 and dy4 under the same rules.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer5.Tick

        atLabel.Text = ala4
        memoLabel.Text = memo4
        atLabel.Visible = True
        memoLabel.Visible = True
        starLabel4.Visible = True
        sPicture4.Visible = False
        If Path.GetExtension(lpath4) = ".wav" Then
            PlaySound(sou4, 0, 0)

        Else

            MciSendString("PLAY " + sou4, "", 0, 0)


        End If

        If opt4 = "1" Then
            If tim7 = Date.Today Then
                tim7 = tim7.AddDays(1)
                dy4 = "Tommorrow"
            Else
                tim7 = tim7
            End If
        End If

        If opt4 = "2" Then
            If tim7 = Date.Today Then
                tim7 = tim7.AddDays(7)
                dy4 = "Next Week"
            Else
                tim7 = tim7
            End If
        End If


        If opt4 = "3" Then
            If tim7 = Date.Today Then
                tim7 = tim7.AddMonths(1)
                dy4 = "Next Month"
            Else
                tim7 = tim7
            End If
        End If

    End Sub

    ''' <summary>
    ''' Slot five's counterpart, driven by opt5 and advancing tim9 and dy5 under the same rules.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer6.Tick

        atLabel.Text = ala5
        memoLabel.Text = memo5
        atLabel.Visible = True
        memoLabel.Visible = True
        starLabel5.Visible = True
        sPicture5.Visible = False
        If Path.GetExtension(lpath5) = ".wav" Then
            PlaySound(sou5, 0, 0)

        Else

            MciSendString("PLAY " + sou5, "", 0, 0)

        End If

        If opt5 = "1" Then
            If tim9 = Date.Today Then
                tim9 = tim9.AddDays(1)
                dy5 = "Tommorrow"
            Else
                tim9 = tim9
            End If
        End If

        If opt5 = "2" Then
            If tim9 = Date.Today Then
                tim9 = tim9.AddDays(7)
                dy5 = "Next Week"
            Else
                tim9 = tim9
            End If
        End If


        If opt5 = "3" Then
            If tim9 = Date.Today Then
                tim9 = tim9.AddMonths(1)
                dy5 = "Next Month"
            Else
                tim9 = tim9
            End If
        End If


    End Sub

    ''' <summary>
    ''' Slot three's counterpart of aPicture2_Click: it stops Timer4 and uses reac3, tim5 and tim6,
    ''' the file at Alarm3 and CheckBox3. Its branches behave the same way, including the second
    ''' write after a decline.
    ''' </summary>
    Private Sub aPicture3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles aPicture3.Click

        'KILLS ALARM HERE
        mciSendString("STOP " + sou3, String.Empty, 0, 0)


        mciSendString("CLOSE " + sou3, String.Empty, 0, 0)

        sPicture3.Visible = False
        atLabel.Visible = False
        memoLabel.Visible = False
        starLabel3.Visible = False
        Timer4.Enabled = False

        Dim args As DialogResult

        If reac3 = "y" Then

            args = MsgBox("This alarm is set to recur " + dy3 + " " + CStr(tim5) + tim6 + ". Would you like to keep this setting?", MsgBoxStyle.YesNo, "Fenleza - Desk Clock v1.0.1")
            If args = DialogResult.Yes Then


                ' ala3 is rebuilt from the advanced tim5 and tim6, so hovering shows the next
                ' occurrence.
                ala3 = tim5 & tim6
                sou3 = sou3
                memo3 = memo3
                lpath3 = lpath3
                snooze3 = snooze3
                reac3 = reac3
                opt3 = opt3

                Timer4.Enabled = False
                aPicture3.Visible = True
                starLabel3.Visible = False
                sPicture3.Visible = False
                atLabel.Visible = False
                memoLabel.Visible = False

                ' The same nine-line order as slot two, so each slot file has one layout.
                Dim stream3 As New FileStream(Alarm3, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
                Dim writer3 As New StreamWriter(stream3)

                writer3.WriteLine(ala3)
                writer3.WriteLine(sou3)
                writer3.WriteLine(memo3)
                writer3.WriteLine(lpath3)
                writer3.WriteLine(snooze3)
                writer3.WriteLine(reac3)
                writer3.WriteLine(opt3)
                writer3.WriteLine(tim5)
                writer3.WriteLine(tim6)
                writer3.Flush()
                writer3.Close()
                stream3.Close()
                CheckBox3.Enabled = False


            Else
                ' Declining clears every slot three field and writes the blank values to Alarm3.
                ala3 = ""
                sou3 = ""
                memo3 = ""
                lpath3 = ""
                snooze3 = ""
                reac3 = ""
                opt3 = ""
                tim5 = Nothing
                tim6 = ""
                dy3 = ""

                aPicture3.Visible = False
                sPicture3.Visible = False
                atLabel.Visible = False
                memoLabel.Visible = False
                starLabel3.Visible = False

                Dim stream3 As New FileStream(Alarm3, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
                Dim writer3 As New StreamWriter(stream3)

                writer3.WriteLine(ala3)
                writer3.WriteLine(sou3)
                writer3.WriteLine(memo3)
                writer3.WriteLine(lpath3)
                writer3.WriteLine(snooze3)
                writer3.WriteLine(reac3)
                writer3.WriteLine(opt3)
                writer3.WriteLine(tim5)
                writer3.WriteLine(tim6)
                writer3.Flush()
                writer3.Close()
                stream3.Close()
                CheckBox3.Enabled = True

            End If

        End If

        '           "n"    NOT SPECIFYING recur
        If reac3 = "" Then
            ' Also reached right after the decline branch, since reac3 is then an empty string;
            ' values other than "y" or empty leave slot three as it is.
            ala3 = ""
            sou3 = ""
            memo3 = ""
            lpath3 = ""
            snooze3 = ""
            reac3 = ""
            opt3 = ""
            tim5 = Nothing
            tim6 = ""
            dy3 = ""
            Timer4.Enabled = False
            aPicture3.Visible = False
            sPicture3.Visible = False
            atLabel.Visible = False
            memoLabel.Visible = False
            starLabel3.Visible = False

            Dim stream3 As New FileStream(Alarm3, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Dim writer3 As New StreamWriter(stream3)

            writer3.WriteLine(ala3)
            writer3.WriteLine(sou3)
            writer3.WriteLine(memo3)
            writer3.WriteLine(lpath3)
            writer3.WriteLine(snooze3)
            writer3.WriteLine(reac3)
            writer3.WriteLine(opt3)
            writer3.WriteLine(tim5)
            writer3.WriteLine(tim6)
            writer3.Flush()
            writer3.Close()
            stream3.Close()
            CheckBox3.Enabled = True
        End If


    End Sub

End Class

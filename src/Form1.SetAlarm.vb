' Sets up to five alarms from the form's pickers, saves each one to its own nine-line text file,
' sounds the first slot's alarm on Timer2 and dismisses or reschedules it when aPicture is
' clicked. The Set Alarm click builds one date-time string and writes it into every checked slot.
' It then disables each checked box, so MenuItem5 can move the check on to a free slot and
' aPicture_Click can free slot one again. LinkLabel1 stores a chosen sound's short path in
' souLabel and spath, which Set Alarm reads. Timer2_Tick advances the recurrence date that
' aPicture_Click later writes back to slot one's file.
Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.IO
Imports System.Media
Imports System.Resources.ResourceManager
Imports System.Windows.Forms
Imports System.Drawing


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds tot from the calendar's end date, the two hour and minute combo boxes, fixed seconds
    ''' "00" and the AM/PM radio. For example, hour 7, minute 30 and PM give the date text followed
    ''' by " 7:30:00 PM". Every checked slot receives this same tot and the same ComboBox3
    ''' recurrence.
    ''' </summary>
    Private Sub aButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles aButton.Click

        hh = ComboBox1.SelectedItem
        mm = ComboBox2.SelectedItem
        ss = "00"
        da = calMonth.SelectionEnd
        If amRadioButton.Checked = True Then
            mer = "AM"
        Else
            mer = "PM"
        End If
        tot = da & " " & hh & ":" & mm & ":" & ss & " " & mer

        ' The five slot blocks below do the same steps and differ only in the fields they fill,
        ' the file they write and the checkbox they disable.
        If CheckBox1.Checked = True Then

            ala = tot
            aPicture.Visible = True

            ' The 255 null characters are a buffer for GetShortPathName, which receives the short
            ' form of the bundled alarm_3.wav path. That sound is used when no custom sound was
            ' picked.
            spath2 = New String(ControlChars.NullChar, 255)
            GetShortPathName(Application.StartupPath & "\audio\alarm_3.wav", spath2, Len(spath2))

            ' An empty souLabel means LinkLabel1 has not supplied a sound since the last Set
            ' Alarm, so the default path is used. Otherwise spath holds the short path that
            ' souLabel displays.
            If souLabel.Text = "" Then
                sou = spath2
            Else
                sou = spath
            End If

            ' Recurrence codes are "" for once, "1" daily, "2" weekly and "3" monthly, and reac is
            ' "y" for any repeat. For a one-time alarm, tim and tim2 are not assigned here and
            ' keep their earlier values, which are still written to the file. Text that matches
            ' none of the four options leaves reac and opt unchanged.
            If ComboBox3.Text = "This time only" Then
                reac = ""
                opt = ""
            End If
            If ComboBox3.Text = "Every day" Then
                reac = "y"
                opt = "1"
                ' tim keeps only the date and tim2 the time with a leading space, so tim & tim2
                ' rebuilds a string shaped like tot after tim is moved forward.
                tim = calMonth.SelectionEnd
                tim2 = " " & hh & ":" & mm & ":" & ss & " " & mer

            End If
            If ComboBox3.Text = "Every week" Then
                reac = "y"
                opt = "2"
                tim = calMonth.SelectionEnd
                tim2 = " " & hh & ":" & mm & ":" & ss & " " & mer

            End If
            If ComboBox3.Text = "Every month" Then
                reac = "y"
                opt = "3"
                tim = calMonth.SelectionEnd
                tim2 = " " & hh & ":" & mm & ":" & ss & " " & mer

            End If

            memo = memoTextBox.Text
            ' The empty snooze line keeps the nine-line layout that every alarm file uses.
            snooze = ""


            ' FileMode.Create truncates an existing file, so the file holds only the latest alarm.
            ' The line order is alarm text, sound path, memo, lpath, snooze, reac, opt, date and
            ' time part, and anything that reads the file must follow it.
            Dim afs As New FileStream(Alarm, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Dim aws As New StreamWriter(afs)

            aws.WriteLine(ala)
            aws.WriteLine(sou)
            aws.WriteLine(memo)
            ' lpath is assigned only when an mp3 is chosen in LinkLabel1. For the default sound or
            ' a wav, it keeps whatever it held before.
            aws.WriteLine(lpath)
            aws.WriteLine(snooze)
            aws.WriteLine(reac)
            aws.WriteLine(opt)
            aws.WriteLine(tim)
            aws.WriteLine(tim2)

            ' StreamWriter.Close also closes the FileStream beneath it, so the later afs.Close
            ' finds it already closed.
            aws.Flush()
            aws.Close()
            afs.Close()


            ' A disabled box marks the slot as taken. MenuItem5 skips past it, and for slot one
            ' aPicture_Click enables it again once the alarm is cleared.
            CheckBox1.Enabled = False
        End If

        ' Slot two uses the same steps with the fields ending in 2, tim3 and tim4, and the Alarm2
        ' file.
        If CheckBox2.Checked = True Then
            ala2 = tot
            aPicture2.Visible = True

            spath2 = New String(ControlChars.NullChar, 255)
            GetShortPathName(Application.StartupPath & "\audio\alarm_3.wav", spath2, Len(spath2))

            If souLabel.Text = "" Then
                sou2 = spath2
            Else
                sou2 = spath
            End If

            If ComboBox3.Text = "This time only" Then
                reac2 = ""
                opt2 = ""
            End If
            If ComboBox3.Text = "Every day" Then
                reac2 = "y"
                opt2 = "1"
                tim3 = calMonth.SelectionEnd
                tim4 = " " & hh & ":" & mm & ":" & ss & " " & mer

            End If
            If ComboBox3.Text = "Every week" Then
                reac2 = "y"
                opt2 = "2"
                tim3 = calMonth.SelectionEnd
                tim4 = " " & hh & ":" & mm & ":" & ss & " " & mer

            End If
            If ComboBox3.Text = "Every month" Then
                reac2 = "y"
                opt2 = "3"
                tim3 = calMonth.SelectionEnd
                tim4 = " " & hh & ":" & mm & ":" & ss & " " & mer

            End If

            memo2 = memoTextBox.Text
            snooze2 = ""

            Dim afs As New FileStream(Alarm2, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Dim aws As New StreamWriter(afs)

            aws.WriteLine(ala2)
            aws.WriteLine(sou2)
            aws.WriteLine(memo2)
            aws.WriteLine(lpath2)
            aws.WriteLine(snooze2)
            aws.WriteLine(reac2)
            aws.WriteLine(opt2)
            aws.WriteLine(tim3)
            aws.WriteLine(tim4)

            aws.Flush()
            aws.Close()
            afs.Close()

            CheckBox2.Enabled = False
        End If

        ' Slot three uses tim5 and tim6 and writes the Alarm3 file.
        If CheckBox3.Checked = True Then
            ala3 = tot
            aPicture3.Visible = True

            spath2 = New String(ControlChars.NullChar, 255)
            GetShortPathName(Application.StartupPath & "\audio\alarm_3.wav", spath2, Len(spath2))

            If souLabel.Text = "" Then
                sou3 = spath2
            Else
                sou3 = spath
            End If

            If ComboBox3.Text = "This time only" Then
                reac3 = ""
                opt3 = ""
            End If
            If ComboBox3.Text = "Every day" Then
                reac3 = "y"
                opt3 = "1"
                tim5 = calMonth.SelectionEnd
                tim6 = " " & hh & ":" & mm & ":" & ss & " " & mer

            End If
            If ComboBox3.Text = "Every week" Then
                reac3 = "y"
                opt3 = "2"
                tim5 = calMonth.SelectionEnd
                tim6 = " " & hh & ":" & mm & ":" & ss & " " & mer

            End If
            If ComboBox3.Text = "Every month" Then
                reac3 = "y"
                opt3 = "3"
                tim5 = calMonth.SelectionEnd
                tim6 = " " & hh & ":" & mm & ":" & ss & " " & mer

            End If

            memo3 = memoTextBox.Text
            snooze3 = ""

            Dim afs As New FileStream(Alarm3, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Dim aws As New StreamWriter(afs)

            aws.WriteLine(ala3)
            aws.WriteLine(sou3)
            aws.WriteLine(memo3)
            aws.WriteLine(lpath3)
            aws.WriteLine(snooze3)
            aws.WriteLine(reac3)
            aws.WriteLine(opt3)
            aws.WriteLine(tim5)
            aws.WriteLine(tim6)

            aws.Flush()
            aws.Close()
            afs.Close()

            CheckBox3.Enabled = False
        End If

        ' Slot four uses tim7 and tim8 and writes the Alarm4 file.
        If CheckBox4.Checked = True Then
            ala4 = tot
            aPicture4.Visible = True

            spath2 = New String(ControlChars.NullChar, 255)
            GetShortPathName(Application.StartupPath & "\audio\alarm_3.wav", spath2, Len(spath2))

            If souLabel.Text = "" Then
                sou4 = spath2
            Else
                sou4 = spath
            End If

            If ComboBox3.Text = "This time only" Then
                reac4 = ""
                opt4 = ""
            End If
            If ComboBox3.Text = "Every day" Then
                reac4 = "y"
                opt4 = "1"
                tim7 = calMonth.SelectionEnd
                tim8 = " " & hh & ":" & mm & ":" & ss & " " & mer

            End If
            If ComboBox3.Text = "Every week" Then
                reac4 = "y"
                opt4 = "2"
                tim7 = calMonth.SelectionEnd
                tim8 = " " & hh & ":" & mm & ":" & ss & " " & mer

            End If
            If ComboBox3.Text = "Every month" Then
                reac4 = "y"
                opt4 = "3"
                tim7 = calMonth.SelectionEnd
                tim8 = " " & hh & ":" & mm & ":" & ss & " " & mer

            End If

            memo4 = memoTextBox.Text
            snooze4 = ""

            Dim afs As New FileStream(Alarm4, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Dim aws As New StreamWriter(afs)

            aws.WriteLine(ala4)
            aws.WriteLine(sou4)
            aws.WriteLine(memo4)
            aws.WriteLine(lpath4)
            aws.WriteLine(snooze4)
            aws.WriteLine(reac4)
            aws.WriteLine(opt4)
            aws.WriteLine(tim7)
            aws.WriteLine(tim8)

            aws.Flush()
            aws.Close()
            afs.Close()

            CheckBox4.Enabled = False
        End If

        ' Slot five uses tim9 and tim10 and writes the Alarm5 file.
        If CheckBox5.Checked = True Then
            ala5 = tot
            aPicture5.Visible = True

            spath2 = New String(ControlChars.NullChar, 255)
            GetShortPathName(Application.StartupPath & "\audio\alarm_3.wav", spath2, Len(spath2))

            If souLabel.Text = "" Then
                sou5 = spath2
            Else
                sou5 = spath
            End If

            If ComboBox3.Text = "This time only" Then
                reac5 = ""
                opt5 = ""
            End If
            If ComboBox3.Text = "Every day" Then
                reac5 = "y"
                opt5 = "1"
                tim9 = calMonth.SelectionEnd
                tim10 = " " & hh & ":" & mm & ":" & ss & " " & mer

            End If
            If ComboBox3.Text = "Every week" Then
                reac5 = "y"
                opt5 = "2"
                tim9 = calMonth.SelectionEnd
                tim10 = " " & hh & ":" & mm & ":" & ss & " " & mer

            End If
            If ComboBox3.Text = "Every month" Then
                reac5 = "y"
                opt5 = "3"
                tim9 = calMonth.SelectionEnd
                tim10 = " " & hh & ":" & mm & ":" & ss & " " & mer

            End If

            memo5 = memoTextBox.Text
            snooze5 = ""

            Dim afs As New FileStream(Alarm5, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Dim aws As New StreamWriter(afs)

            aws.WriteLine(ala5)
            aws.WriteLine(sou5)
            aws.WriteLine(memo5)
            aws.WriteLine(lpath5)
            aws.WriteLine(snooze5)
            aws.WriteLine(reac5)
            aws.WriteLine(opt5)
            aws.WriteLine(tim9)
            aws.WriteLine(tim10)

            aws.Flush()
            aws.Close()
            afs.Close()


            CheckBox5.Enabled = False
        End If

        ' Clearing souLabel sends the next Set Alarm back to the default sound unless a new one is
        ' picked. spath keeps its old value but is read only when souLabel is not empty.
        memoTextBox.Text = ""
        ringLabel.Text = ""
        souLabel.Text = ""
        Panel1.Visible = False
        ' With KeyPreview on, the form's own key handlers see keystrokes before the focused
        ' control.
        Me.KeyPreview = True
        ' The hidden panel, not its Set Alarm button, keeps the focus: Mono leaves it on the hidden
        ' button, and the space bar that snoozes would then press Set Alarm again.
        Me.ActiveControl = Panel1

    End Sub
    ''' <summary>
    ''' Shows slot one's alarm text and memo, then plays its sound on each tick. Only a lowercase
    ''' ".wav" extension in lpath uses PlaySound. Any other value, including an empty lpath as left
    ''' by the default sound, sends an MCI PLAY for the short path in sou.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        atLabel.Text = ala
        memoLabel.Text = memo


        atLabel.Visible = True
        memoLabel.Visible = True
        starLabel.Visible = True
        sPicture.Visible = False

        Dim buf As String

        If Path.GetExtension(lpath) = ".wav" Then
            PlaySound(sou, 0, 0)
        Else
            buf = "PLAY " & sou
            mciSendString(buf, String.Empty, 0, 0)
        End If

        ' When tim equals today, it moves forward one step, and dy records the wording used by
        ' aPicture_Click's question. Later ticks that day find tim no longer equal to today, so it
        ' moves only once. A tim on any other day, earlier or later, stays unchanged.
        If opt = "1" Then
            If tim = Date.Today Then
                tim = tim.AddDays(1)
                dy = "Tommorrow"
            Else
                tim = tim

            End If
        End If

        If opt = "2" Then
            If tim = Date.Today Then
                tim = tim.AddDays(7)
                dy = "Next Week"
            Else
                tim = tim
            End If

        End If

        If opt = "3" Then
            If tim = Date.Today Then
                ' AddMonths clamps to the month's last day, so a tim on day 31 moves to day 30
                ' when the next month has 30 days.
                tim = tim.AddMonths(1)
                dy = "Next Month"
            Else
                tim = tim
            End If
        End If

    End Sub

#Region "Main Menu Functions"


    ''' <summary>
    ''' The checks run in slot order within one pass, so they cascade. With slots one and two taken
    ''' and slot one checked, the check moves to two and then to three, where it stops. If all five
    ''' are taken, none is left checked. If only slot three is taken, slot one stays checked and
    ''' slot four is checked as well.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click

        If CheckBox1.Enabled = False Then
            CheckBox1.Checked = False
            CheckBox2.Checked = True
        End If

        If CheckBox2.Enabled = False Then
            CheckBox2.Checked = False
            CheckBox3.Checked = True
        End If

        If CheckBox3.Enabled = False Then
            CheckBox3.Checked = False
            CheckBox4.Checked = True
        End If

        If CheckBox4.Enabled = False Then
            CheckBox4.Checked = False
            CheckBox5.Checked = True
        End If

        If CheckBox5.Enabled = False Then
            CheckBox5.Checked = False
            If CheckBox1.Enabled = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
        End If
        MenuItem16.Checked = False
        ' The items at indexes 9 and 8 of cm get the same checked states as MenuItem16 and
        ' MenuItem17, so both menus agree.
        cm.MenuItems(9).Checked = False
        MenuItem17.Checked = True
        cm.MenuItems(8).Checked = True
        Me.Height = 456
        Panel1.Visible = True


    End Sub
    ''' <summary>
    ''' Hides the tray icon first, because an abrupt exit can leave it drawn in the tray. It then
    ''' saves fa and three label colors to bgp before ending the program.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.NotifyIcon1.Visible = False

        Dim bg As New FileStream(bgp, FileMode.Create, FileAccess.Write, FileShare.None)
        Dim bgw As New StreamWriter(bg)


        ' ToArgb gives a signed 32-bit integer, written in decimal. Opaque white, for example, is
        ' written as -1.
        b(0) = timeLabel.ForeColor.ToArgb
        b(1) = timeLabel.BackColor.ToArgb
        b(2) = atLabel.BackColor.ToArgb

        bgw.WriteLine(fa)
        bgw.WriteLine(b(0))
        bgw.WriteLine(b(1))
        bgw.WriteLine(b(2))

        ' The file is flushed and closed here because End stops the program at once, without
        ' raising the form's closing events.
        bgw.Flush()
        bgw.Close()
        bg.Close()

        End

    End Sub


#End Region

    ''' <summary>
    ''' Stops and closes the MCI playback named by sou's path, then hides the alarm display. A
    ''' recurring alarm is either kept with its advanced date or cleared, depending on the answer to
    ''' the question. A one-time alarm is always cleared.
    ''' </summary>
    Private Sub aPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aPicture.Click
        Dim buf As String


        buf = "STOP " & sou
        mciSendString(buf, String.Empty, 0, 0)
        buf = "CLOSE " & sou
        mciSendString(buf, String.Empty, 0, 0)

        sPicture.Visible = False
        atLabel.Visible = False
        memoLabel.Visible = False
        starLabel.Visible = False
        Timer2.Enabled = False

        If reac = "y" Then
            ' dy is set only by Timer2_Tick when it moves tim forward. If that has not happened,
            ' the message uses whatever dy held before.
            If MsgBox("This alarm is set to recur " & dy & " " & tim & tim2 & ". Would you like to keep this setting?", MsgBoxStyle.YesNo, "Fenleza - Desk Clock Pro v1.0.1") = MsgBoxResult.Yes Then

                ' The new alarm text is the advanced date plus the stored time part, in the same
                ' shape as tot. Slot one's file is rewritten and CheckBox1 stays disabled.
                ala = tim & tim2
                sou = sou
                memo = memo
                lpath = lpath
                snooze = snooze
                reac = reac
                opt = opt


                Timer2.Enabled = False
                aPicture.Visible = True
                starLabel.Visible = False
                sPicture.Visible = False
                atLabel.Visible = False
                memoLabel.Visible = False

                Dim afs As New FileStream(Alarm, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
                Dim aws As New StreamWriter(afs)


                aws.WriteLine(ala)
                aws.WriteLine(sou)
                aws.WriteLine(memo)
                aws.WriteLine(lpath)
                aws.WriteLine(snooze)
                aws.WriteLine(reac)
                aws.WriteLine(opt)
                aws.WriteLine(tim)
                aws.WriteLine(tim2)

                aws.Flush()
                aws.Close()
                afs.Close()
                CheckBox1.Enabled = False
            Else
                ' Choosing No clears the alarm. reac then becomes empty, so the block below also
                ' runs and writes the same cleared file again.
                ala = ""
                sou = ""
                memo = ""
                lpath = ""
                snooze = ""
                reac = ""
                opt = ""
                ' Nothing gives tim the default Date value, so the file's eighth line holds that
                ' value's text rather than a blank line.
                tim = Nothing
                tim2 = ""
                dy = ""


                aPicture.Visible = False
                sPicture.Visible = False
                atLabel.Visible = False
                memoLabel.Visible = False
                starLabel.Visible = False

                Dim afs As New FileStream(Alarm, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
                Dim aws As New StreamWriter(afs)


                aws.WriteLine(ala)
                aws.WriteLine(sou)
                aws.WriteLine(memo)
                aws.WriteLine(lpath)
                aws.WriteLine(snooze)
                aws.WriteLine(reac)
                aws.WriteLine(opt)
                aws.WriteLine(tim)
                aws.WriteLine(tim2)

                aws.Flush()
                aws.Close()
                afs.Close()
                CheckBox1.Enabled = True
            End If
        End If

        ' A one-time alarm ends here. Its fields are cleared, and slot one's file is overwritten
        ' with the cleared values.
        If reac = "" Then

            ala = ""
            sou = ""
            memo = ""
            lpath = ""
            snooze = ""
            reac = ""
            opt = ""
            tim = Nothing
            tim2 = ""
            dy = ""

            Timer2.Enabled = False


            aPicture.Visible = False
            sPicture.Visible = False
            atLabel.Visible = False
            memoLabel.Visible = False
            starLabel.Visible = False

            Dim afs As New FileStream(Alarm, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Dim aws As New StreamWriter(afs)


            aws.WriteLine(ala)
            aws.WriteLine(sou)
            aws.WriteLine(memo)
            aws.WriteLine(lpath)
            aws.WriteLine(snooze)
            aws.WriteLine(reac)
            aws.WriteLine(opt)
            aws.WriteLine(tim)
            aws.WriteLine(tim2)

            aws.Flush()
            aws.Close()
            afs.Close()
            ' Enabling CheckBox1 again lets MenuItem5 and Set Alarm reuse slot one.
            CheckBox1.Enabled = True


        End If


    End Sub


    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Dim frm2 As Form2
        frm2 = New Form2
        ' ShowDialog is modal, so this handler waits until Form2 closes.
        frm2.ShowDialog()
    End Sub

    ''' <summary>
    ''' Any mouse button on the tray icon restores the form and sets TopMost so it stays above other
    ''' windows. MenuItem14 and MenuItem15 are updated together with items 6 and 7 of cm.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDown

        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        TopMost = True
        Activate()
        MenuItem14.Checked = False
        cm.MenuItems(6).Checked = False
        MenuItem15.Checked = True
        cm.MenuItems(7).Checked = True

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        OpenFileDialog1.InitialDirectory = Application.StartupPath & "\audio"
        OpenFileDialog1.Filter = "Wav or MP3 audio|*.wav;*.mp3"

        OpenFileDialog1.ShowDialog()
        ' The name is read from FileName whichever button closed the dialog. A cancel leaves the
        ' previous FileName in place, so the empty case occurs only when this dialog has never had
        ' a file chosen.
        zi = OpenFileDialog1.FileName

        If zi = "" Then
            souLabel.Text = ""
            ringLabel.Text = ""

        Else
            ' The short path has no spaces, which keeps it as a single token in the
            ' space-separated MCI command strings built from it.
            spath = New String(ControlChars.NullChar, 255)
            GetShortPathName(zi, spath, Len(spath))

            If Path.GetExtension(zi) = ".mp3" Then


                Dim buffer As String
                ' The mp3 is opened as an MPEGVIDEO device under the alias makeoneup. The later
                ' STOP, CLOSE and PLAY commands in this file name the short path instead.
                buffer = "OPEN " & spath & " TYPE MPEGVIDEO ALIAS makeoneup"
                mciSendString(buffer, String.Empty, 0, 0)

                ' All five slots receive the mp3's full name. Timer2_Tick checks lpath's extension
                ' to choose between PlaySound and MCI.
                lpath = zi
                lpath2 = zi
                lpath3 = zi
                lpath4 = zi
                lpath5 = zi

            End If

            ' souLabel carries the short path that Set Alarm tests. ringLabel shows only the file
            ' name, in the clock's text color.
            souLabel.Text = spath
            ringLabel.Text = Path.GetFileName(zi)
            ringLabel.ForeColor = timeLabel.ForeColor
            ringLabel.Visible = True
        End If


    End Sub

End Class

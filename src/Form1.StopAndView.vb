' These handlers stop or reset alarm slots 4 and 5 when their indicator picture is clicked, and
' show an alarm's time and memo while the pointer rests on the pictures for slots 3 to 5. They
' also let menu choices set the window's stacking order, its height, the ext value and which alarm
' checkbox is selected. A click first sends STOP and then CLOSE through mciSendString, hides the
' ringing visuals and turns off the slot's timer. It then keeps or clears the slot's fields and
' rewrites that slot's file as nine lines, always in the order ala, sou, memo, lpath, snooze,
' reac, opt and the two time parts. Every slot shares atLabel and memoLabel, so whichever handler
' runs last decides their text.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Slot 4 follows one of three paths. If reac4 is "y" and the user answers Yes, the fields are
    ''' kept, the file is rewritten and CheckBox4 is disabled. If the user answers No, everything is
    ''' cleared. If reac4 is empty, everything is also cleared.
    ''' </summary>
    Private Sub aPicture4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles aPicture4.Click
        Dim alarmStop As String
        Dim alarmClose As String

        ' sou4 is used as the MCI device name or alias, so STOP must come before CLOSE for that
        ' same name; the replies go nowhere because the return buffer is empty with length 0.
        alarmStop = "STOP " & sou4
        mciSendString(alarmStop, String.Empty, 0, 0)
        alarmClose = "CLOSE " & sou4
        mciSendString(alarmClose, String.Empty, 0, 0)

        sPicture4.Visible = False
        atLabel.Visible = False
        memoLabel.Visible = False
        starLabel4.Visible = False


        ' Timer5 is switched off before any branch, so every click path leaves it disabled.
        Timer5.Enabled = False

        ' Only an exact lowercase "y" counts as recurring. Any other non-empty reac4 skips both
        ' blocks, so the sound stops and the visuals hide, but the fields and the file stay
        ' unchanged.
        If Me.reac4 = "y" Then
            ' The prompt joins tim7 and tim8 with no separator between them, and dy4 comes before
            ' them with a single space.
            Dim mg As MsgBoxResult = MsgBox("This alarm is set to recur " & dy4 & " " & tim7 & tim8 & ". Would you like to keep this setting?", MsgBoxStyle.YesNo, "Fenleza - Desk Clock Pro v1.0.1")

            If mg = MsgBoxResult.Yes Then

                ' The alarm time is rebuilt by joining tim7 and tim8 directly. The
                ' self-assignments that follow leave each of the other fields as it was.
                ala4 = tim7 & tim8
                sou4 = sou4
                memo4 = memo4
                lpath4 = lpath4
                snooze4 = snooze4
                reac4 = reac4
                opt4 = opt4

                Timer5.Enabled = False
                ' aPicture4 is shown again so the slot still appears set after the ringing stops.
                aPicture4.Visible = True
                starLabel4.Visible = False
                sPicture4.Visible = False
                atLabel.Visible = False
                memoLabel.Visible = False

                ' FileMode.Create truncates any existing Alarm4 file, and FileShare.None makes the
                ' open fail if another handle holds the file. Such an exception is not caught
                ' here. Code that loads this file has to read the nine lines in the order written
                ' below.
                Dim outFile4 As New FileStream(Alarm4, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
                Dim writer4 As New StreamWriter(outFile4)
                writer4.WriteLine(ala4)
                writer4.WriteLine(sou4)
                writer4.WriteLine(memo4)
                writer4.WriteLine(lpath4)
                writer4.WriteLine(snooze4)
                writer4.WriteLine(reac4)
                writer4.WriteLine(opt4)
                writer4.WriteLine(tim7)
                writer4.WriteLine(tim8)
                ' Flush runs before the writer and then the underlying stream are closed, so all
                ' nine lines reach the file.
                writer4.Flush()
                writer4.Close()
                outFile4.Close()
                ' While a kept recurring alarm occupies slot 4, CheckBox4 stays disabled. Clearing
                ' the slot enables it again.
                Me.CheckBox4.Enabled = False
            Else

                ' Declining clears every slot-4 field, including reac4. Because reac4 is now
                ' empty, the following reac4 = "" block runs straight afterwards and clears the
                ' fields and rewrites the file a second time.
                ala4 = ""
                sou4 = ""
                memo4 = ""
                lpath4 = ""
                snooze4 = ""
                reac4 = ""
                opt4 = ""
                tim7 = Nothing
                tim8 = ""
                dy4 = ""

                aPicture4.Visible = False
                sPicture4.Visible = False
                atLabel.Visible = False
                memoLabel.Visible = False
                starLabel4.Visible = False
                Dim outFile4 As New FileStream(Alarm4, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
                Dim writer4 As New StreamWriter(outFile4)
                writer4.WriteLine(ala4)
                writer4.WriteLine(sou4)
                writer4.WriteLine(memo4)
                writer4.WriteLine(lpath4)
                writer4.WriteLine(snooze4)
                writer4.WriteLine(reac4)
                writer4.WriteLine(opt4)
                writer4.WriteLine(tim7)
                writer4.WriteLine(tim8)
                writer4.Flush()
                writer4.Close()
                outFile4.Close()
                ' CheckBox4 is enabled again because the slot no longer holds an alarm.
                Me.CheckBox4.Enabled = True
            End If
        End If

        ' This block is reached for a slot whose reac4 was already empty, and also right after the
        ' user declines to keep a recurring alarm. Both cases leave the slot blank on disk.
        If Me.reac4 = "" Then

            ala4 = ""
            sou4 = ""
            memo4 = ""
            lpath4 = ""
            snooze4 = ""
            reac4 = ""
            opt4 = ""
            tim7 = Nothing
            tim8 = ""
            dy4 = ""

            Timer5.Enabled = False
            aPicture4.Visible = False
            sPicture4.Visible = False
            atLabel.Visible = False
            memoLabel.Visible = False
            starLabel4.Visible = False
            Dim outFile4 As New FileStream(Alarm4, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Dim writer4 As New StreamWriter(outFile4)
            writer4.WriteLine(ala4)
            writer4.WriteLine(sou4)
            writer4.WriteLine(memo4)
            writer4.WriteLine(lpath4)
            writer4.WriteLine(snooze4)
            writer4.WriteLine(reac4)
            writer4.WriteLine(opt4)
            writer4.WriteLine(tim7)
            writer4.WriteLine(tim8)
            writer4.Flush()
            writer4.Close()
            outFile4.Close()
            Me.CheckBox4.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' This handler mirrors the slot-4 click for slot 5, using sou5, Timer6, tim9 and tim10, the
    ''' Alarm5 path and CheckBox5.
    ''' </summary>
    Private Sub aPicture5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles aPicture5.Click
        Dim alarmStop As String
        Dim alarmClose As String

        ' The STOP and CLOSE commands name sou5, so they only affect slot 5's sound.
        alarmStop = "STOP " & sou5
        mciSendString(alarmStop, String.Empty, 0, 0)
        alarmClose = "CLOSE " & sou5
        mciSendString(alarmClose, String.Empty, 0, 0)

        sPicture5.Visible = False
        atLabel.Visible = False
        memoLabel.Visible = False
        starLabel5.Visible = False


        Timer6.Enabled = False

        ' Just as for slot 4, only "y" prompts, and any other non-empty reac5 leaves the slot's
        ' fields and file untouched.
        If Me.reac5 = "y" Then
            Dim mg As MsgBoxResult = MsgBox("This alarm is set to recur " & dy5 & " " & tim9 & tim10 & ". Would you like to keep this setting?", MsgBoxStyle.YesNo, "Fenleza - Desk Clock Pro v1.0.1")

            If mg = MsgBoxResult.Yes Then

                ala5 = tim9 & tim10
                sou5 = sou5
                memo5 = memo5
                lpath5 = lpath5
                snooze5 = snooze5
                reac5 = reac5
                opt5 = opt5

                Timer6.Enabled = False
                aPicture5.Visible = True
                starLabel5.Visible = False
                sPicture5.Visible = False
                atLabel.Visible = False
                memoLabel.Visible = False

                ' The nine lines are written in the same order as the slot-4 file, with tim9 and
                ' tim10 as the two time parts.
                Dim outFile5 As New FileStream(Alarm5, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
                Dim writer5 As New StreamWriter(outFile5)
                writer5.WriteLine(ala5)
                writer5.WriteLine(sou5)
                writer5.WriteLine(memo5)
                writer5.WriteLine(lpath5)
                writer5.WriteLine(snooze5)
                writer5.WriteLine(reac5)
                writer5.WriteLine(opt5)
                writer5.WriteLine(tim9)
                writer5.WriteLine(tim10)
                writer5.Flush()
                writer5.Close()
                outFile5.Close()
                Me.CheckBox5.Enabled = False
            Else

                ala5 = ""
                sou5 = ""
                memo5 = ""
                lpath5 = ""
                snooze5 = ""
                reac5 = ""
                opt5 = ""
                tim9 = Nothing
                tim10 = ""
                dy5 = ""

                aPicture5.Visible = False
                sPicture5.Visible = False
                atLabel.Visible = False
                memoLabel.Visible = False
                starLabel5.Visible = False
                Dim outFile5 As New FileStream(Alarm5, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
                Dim writer5 As New StreamWriter(outFile5)
                writer5.WriteLine(ala5)
                writer5.WriteLine(sou5)
                writer5.WriteLine(memo5)
                writer5.WriteLine(lpath5)
                writer5.WriteLine(snooze5)
                writer5.WriteLine(reac5)
                writer5.WriteLine(opt5)
                writer5.WriteLine(tim9)
                writer5.WriteLine(tim10)
                writer5.Flush()
                writer5.Close()
                outFile5.Close()
                Me.CheckBox5.Enabled = True
            End If
        End If

        ' This block also runs immediately after the user declines to keep a recurring slot-5
        ' alarm, because that branch empties reac5.
        If Me.reac5 = "" Then

            ala5 = ""
            sou5 = ""
            memo5 = ""
            lpath5 = ""
            snooze5 = ""
            reac5 = ""
            opt5 = ""
            tim9 = Nothing
            tim10 = ""
            dy5 = ""

            Timer6.Enabled = False
            aPicture5.Visible = False
            sPicture5.Visible = False
            atLabel.Visible = False
            memoLabel.Visible = False
            starLabel5.Visible = False
            Dim outFile5 As New FileStream(Alarm5, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Dim writer5 As New StreamWriter(outFile5)
            writer5.WriteLine(ala5)
            writer5.WriteLine(sou5)
            writer5.WriteLine(memo5)
            writer5.WriteLine(lpath5)
            writer5.WriteLine(snooze5)
            writer5.WriteLine(reac5)
            writer5.WriteLine(opt5)
            writer5.WriteLine(tim9)
            writer5.WriteLine(tim10)
            writer5.Flush()
            writer5.Close()
            outFile5.Close()
            Me.CheckBox5.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Hovering copies the slot's stored time and memo into the shared labels. For an empty slot
    ''' the labels become visible with empty text.
    ''' </summary>
    Private Sub aPicture3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles aPicture3.MouseHover
        Me.atLabel.Text = ala3
        Me.memoLabel.Text = memo3
        atLabel.Visible = True
        memoLabel.Visible = True
    End Sub
    ''' <summary>
    ''' Leaving the picture hides the shared labels but keeps their text until the next hover sets
    ''' it.
    ''' </summary>
    Private Sub aPicture3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles aPicture3.MouseLeave
        atLabel.Visible = False
        memoLabel.Visible = False
    End Sub
    Private Sub aPicture4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles aPicture4.MouseHover
        Me.atLabel.Text = ala4
        Me.memoLabel.Text = memo4
        atLabel.Visible = True
        memoLabel.Visible = True
    End Sub
    Private Sub aPicture4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles aPicture4.MouseLeave
        atLabel.Visible = False
        memoLabel.Visible = False
    End Sub
    Private Sub aPicture5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles aPicture5.MouseHover
        Me.atLabel.Text = ala5
        Me.memoLabel.Text = memo5
        atLabel.Visible = True
        memoLabel.Visible = True
    End Sub
    Private Sub aPicture5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles aPicture5.MouseLeave
        atLabel.Visible = False
        memoLabel.Visible = False
    End Sub

    ''' <summary>
    ''' MenuItem14 and context-menu entry 6 are kept in step, as are MenuItem15 and entry 7. This
    ''' choice clears TopMost and then sends the window behind others.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        Me.MenuItem14.Checked = True
        cm.MenuItems(6).Checked = True

        Me.MenuItem15.Checked = False
        cm.MenuItems(7).Checked = False

        Me.TopMost = False
        Me.SendToBack()
    End Sub
    ''' <summary>
    ''' Setting TopMost before BringToFront keeps the window above others even after it loses focus.
    ''' </summary>
    Private Sub MenuItem15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        Me.MenuItem14.Checked = False
        cm.MenuItems(6).Checked = False

        Me.MenuItem15.Checked = True
        cm.MenuItems(7).Checked = True

        Me.TopMost = True
        Me.BringToFront()
    End Sub
    ''' <summary>
    ''' This only minimizes the window. It leaves the stacking choice and the checkmarks unchanged.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' The indices here are crossed: MenuItem16 pairs with context entry 9 and MenuItem17 with
    ''' entry 8. This compact choice hides Panel1 and shrinks the form to a height of 125.
    ''' </summary>
    Private Sub MenuItem16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        If Panel1.Visible = True Then
            Panel1.Visible = False
        End If
        Me.MenuItem17.Checked = False
        cm.MenuItems(8).Checked = False

        Me.MenuItem16.Checked = True
        cm.MenuItems(9).Checked = True

        Me.Height = 125
    End Sub
    ''' <summary>
    ''' This restores the taller height of 456 but does not make Panel1 visible again. Panel1 stays
    ''' hidden until other code shows it.
    ''' </summary>
    Private Sub MenuItem17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        Me.MenuItem16.Checked = False
        cm.MenuItems(9).Checked = False

        Me.MenuItem17.Checked = True
        cm.MenuItems(8).Checked = True
        Me.Refresh()

        Me.Height = 456
    End Sub

    ''' <summary>
    ''' MenuItem20 to MenuItem23 act as radio choices for ext with the values 5, 10, 15 and 20. Each
    ''' handler checks only its own item.
    ''' </summary>
    Private Sub MenuItem20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        ext = 5
        Me.MenuItem20.Checked = True
        Me.MenuItem21.Checked = False
        Me.MenuItem22.Checked = False
        Me.MenuItem23.Checked = False
    End Sub
    Private Sub MenuItem21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        ext = 10
        Me.MenuItem20.Checked = False
        Me.MenuItem21.Checked = True
        Me.MenuItem22.Checked = False
        Me.MenuItem23.Checked = False
    End Sub
    Private Sub MenuItem22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        ext = 15
        Me.MenuItem20.Checked = False
        Me.MenuItem21.Checked = False
        Me.MenuItem22.Checked = True
        Me.MenuItem23.Checked = False
    End Sub
    Private Sub MenuItem23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        ext = 20
        Me.MenuItem20.Checked = False
        Me.MenuItem21.Checked = False
        Me.MenuItem22.Checked = False
        Me.MenuItem23.Checked = True
    End Sub

    ''' <summary>
    ''' The alarm checkboxes are mutually exclusive. Unchecking the others raises their
    ''' CheckedChanged events, but those handlers act only when a box becomes checked, so the
    ''' changes do not cascade.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' When CheckBox4 becomes checked, the other four boxes are cleared. A disabled CheckBox4 can
    ''' still be checked from code.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox5.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' When CheckBox5 becomes checked, it likewise clears boxes 1 to 4, so at most one of these
    ''' boxes ends up checked through these handlers.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox5.Checked = True Then
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
        End If
    End Sub
End Class

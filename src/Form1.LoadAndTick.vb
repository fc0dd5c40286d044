' Loads five alarms and the appearance settings from their files when the form opens, checks the
' alarms against the clock once a second, and lets the space bar snooze any alarm that is ringing.
' Form1_Load fills the shared per-alarm fields and sets each alarm's icons from them. Timer1_Tick
' passes each alarm's text to Due and, when it is due, starts that alarm's ring timer, Timer2 to
' Timer6. Form1_KeyDown checks which ring timers are running, moves those alarms ext minutes
' ahead, rewrites their files and stops their sounds. lastTick is written at the end of every tick
' and is the state that stops an alarm from ringing twice.
Option Strict Off
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Settings are read before the menus and colours are set up, because the colour copying at the
    ''' end takes timeLabel's colours as the settings file left them.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' All six opens share one Try, so the first failure skips the remaining opens, and the
        ' Finally block still reads whichever streams did open.
        Try
            ' Each alarm file holds nine lines in a fixed order: alarm time, sound, memo, lpath,
            ' snooze flag, reac, opt, tim, tim2. Form1_KeyDown writes them in the same order, so
            ' both sides must change together.
            myFileStream = New FileStream(Alarm, FileMode.OpenOrCreate, FileAccess.Read, FileShare.ReadWrite)
            myFileStream2 = New FileStream(Alarm2, FileMode.OpenOrCreate, FileAccess.Read, FileShare.ReadWrite)
            ' bgp holds appearance settings, not an alarm, and is read as four lines in the third
            ' block below.
            myFileStream3 = New FileStream(bgp, FileMode.OpenOrCreate, FileAccess.Read, FileShare.ReadWrite)
            ' Alarm3 opens into myFileStream6, not myFileStream3, so from here on the stream
            ' number and the alarm number differ.
            myFileStream6 = New FileStream(Alarm3, FileMode.OpenOrCreate, FileAccess.Read, FileShare.ReadWrite)
            myFileStream4 = New FileStream(Alarm4, FileMode.OpenOrCreate, FileAccess.Read, FileShare.ReadWrite)
            myFileStream5 = New FileStream(Alarm5, FileMode.OpenOrCreate, FileAccess.Read, FileShare.ReadWrite)
        Catch
            ' One message covers any failed open, and the reads in Finally still run for the
            ' streams that opened.
            MessageBox.Show("Could not open the settings files. ")
        Finally
            ' A file that could not be opened leaves its stream and the ones after it Nothing; those
            ' slots are skipped.
            If myFileStream IsNot Nothing AndAlso myFileStream.CanRead Then
                ' Closing this reader further down also closes myFileStream, because
                ' StreamReader.Close closes the stream it wraps.
                Dim myStreamReader As StreamReader = New StreamReader(myFileStream)

                ' ReadLine returns Nothing once the file runs out, so a newly created empty file
                ' leaves all nine values Nothing.
                Dim ala_in As String = myStreamReader.ReadLine()
                Dim sou_in As String = myStreamReader.ReadLine()
                Dim memo_in As String = myStreamReader.ReadLine()
                Dim lpath_in As String = myStreamReader.ReadLine()
                Dim snooze_in As String = myStreamReader.ReadLine()
                Dim reac_in As String = myStreamReader.ReadLine()
                Dim opt_in As String = myStreamReader.ReadLine()
                Dim tim_in As String = myStreamReader.ReadLine()
                Dim tim2_in As String = myStreamReader.ReadLine()

                ' The raw lines go straight into the shared fields that Timer1_Tick and
                ' Form1_KeyDown use. Only the eighth line is parsed below, and tim2 is kept as
                ' text.
                ala = ala_in
                sou = sou_in
                memo = memo_in
                lpath = lpath_in
                snooze = snooze_in
                reac = reac_in
                opt = opt_in
                tim2 = tim2_in

                ' VB's = treats Nothing as equal to "", so a missing or empty first line counts as
                ' no alarm set: the alarm icon is hidden and CheckBox1 is enabled, while a set
                ' alarm shows the icon and disables CheckBox1.
                If ala = "" Then
                    aPicture.Visible = False
                    CheckBox1.Enabled = True
                Else
                    aPicture.Visible = True
                    CheckBox1.Enabled = False
                End If

                ' Only the "y" that Form1_KeyDown writes shows the snooze icon; any other text,
                ' including Nothing, hides it.
                If snooze = "y" Then
                    sPicture.Visible = True
                Else
                    sPicture.Visible = False
                End If

                ' An empty eighth line, or one CDate cannot read with the current culture, leaves
                ' tim as it was.
                If Not IsDate(tim_in) Then
                    tim = tim
                Else
                    tim = CDate(tim_in)
                End If

                myStreamReader.Close()
            End If

            ' Same nine-line layout as the first alarm. Alarm n from 2 to 5 uses tim(2n-1) for its
            ' parsed eighth line and tim(2n) for its raw ninth line, so alarm 2 uses tim3 and tim4
            ' and alarm 5 uses tim9 and tim10.
            If myFileStream2 IsNot Nothing AndAlso myFileStream2.CanRead Then
                Dim myStreamReader As StreamReader = New StreamReader(myFileStream2)

                Dim ala2_in As String = myStreamReader.ReadLine()
                Dim sou2_in As String = myStreamReader.ReadLine()
                Dim memo2_in As String = myStreamReader.ReadLine()
                Dim lpath2_in As String = myStreamReader.ReadLine()
                Dim snooze2_in As String = myStreamReader.ReadLine()
                Dim reac2_in As String = myStreamReader.ReadLine()
                Dim opt2_in As String = myStreamReader.ReadLine()
                Dim tim3_in As String = myStreamReader.ReadLine()
                Dim tim4_in As String = myStreamReader.ReadLine()

                ala2 = ala2_in
                sou2 = sou2_in
                memo2 = memo2_in
                lpath2 = lpath2_in
                snooze2 = snooze2_in
                reac2 = reac2_in
                opt2 = opt2_in
                tim4 = tim4_in

                If ala2 = "" Then
                    aPicture2.Visible = False
                    CheckBox2.Enabled = True
                Else
                    aPicture2.Visible = True
                    CheckBox2.Enabled = False
                End If

                If snooze2 = "y" Then
                    sPicture2.Visible = True
                Else
                    sPicture2.Visible = False
                End If

                If Not IsDate(tim3_in) Then
                    tim3 = tim3
                Else
                    tim3 = CDate(tim3_in)
                End If

                myStreamReader.Close()
            End If

            ' The bgp lines are, in order: background image path, timeLabel text colour, timeLabel
            ' background colour and atLabel background colour.
            If myFileStream3 IsNot Nothing AndAlso myFileStream3.CanRead Then
                Dim myStreamReader As StreamReader = New StreamReader(myFileStream3)

                Dim fa_in As String = myStreamReader.ReadLine()
                Dim cf_in As String = myStreamReader.ReadLine()
                Dim cb_in As String = myStreamReader.ReadLine()
                Dim ba_in As String = myStreamReader.ReadLine()

                fa = fa_in
                cf = cf_in
                cb = cb_in

                ' Colours are stored as integers that Color.FromArgb reads as packed alpha, red,
                ' green and blue, so -16777216 would give opaque black.
                Me.timeLabel.ForeColor = Color.FromArgb(CInt(cf_in))
                Me.timeLabel.BackColor = Color.FromArgb(CInt(cb_in))
                Me.atLabel.BackColor = Color.FromArgb(CInt(ba_in))

                ' An empty first line keeps whatever background image the form already has.
                If fa = "" Then
                    Me.BackgroundImage = Me.BackgroundImage
                Else
                    ' The image is loaded and cloned into org, which keeps the full-size picture.
                    ' The form then shows a copy scaled to 312 by 456 pixels, the same height
                    ' Form1_Load gives the form further down.
                    Me.BackgroundImage = New System.Drawing.Bitmap(fa_in)
                    org = Me.BackgroundImage.Clone
                    Me.BackgroundImage = New System.Drawing.Bitmap(org, 312, 456)
                End If

                ' These defaults take over when the colour lines are empty.
                If cf = "" Then
                    Me.timeLabel.ForeColor = Color.Black
                End If

                If cb = "" Then
                    Me.timeLabel.BackColor = Color.LightGreen
                End If

                myStreamReader.Close()
            End If

            ' Third alarm, using the tim5 and tim6 pair and the icons and checkbox numbered 3.
            If myFileStream6 IsNot Nothing AndAlso myFileStream6.CanRead Then
                Dim myStreamReader As StreamReader = New StreamReader(myFileStream6)

                Dim ala3_in As String = myStreamReader.ReadLine()
                Dim sou3_in As String = myStreamReader.ReadLine()
                Dim memo3_in As String = myStreamReader.ReadLine()
                Dim lpath3_in As String = myStreamReader.ReadLine()
                Dim snooze3_in As String = myStreamReader.ReadLine()
                Dim reac3_in As String = myStreamReader.ReadLine()
                Dim opt3_in As String = myStreamReader.ReadLine()
                Dim tim5_in As String = myStreamReader.ReadLine()
                Dim tim6_in As String = myStreamReader.ReadLine()

                ala3 = ala3_in
                sou3 = sou3_in
                memo3 = memo3_in
                lpath3 = lpath3_in
                snooze3 = snooze3_in
                reac3 = reac3_in
                opt3 = opt3_in
                tim6 = tim6_in

                If ala3 = "" Then
                    aPicture3.Visible = False
                    CheckBox3.Enabled = True
                Else
                    aPicture3.Visible = True
                    CheckBox3.Enabled = False
                End If

                If snooze3 = "y" Then
                    sPicture3.Visible = True
                Else
                    sPicture3.Visible = False
                End If

                If Not IsDate(tim5_in) Then
                    tim5 = tim5
                Else
                    tim5 = CDate(tim5_in)
                End If

                myStreamReader.Close()
            End If

            'Read the file using the StreamReader class
            If myFileStream4 IsNot Nothing AndAlso myFileStream4.CanRead Then
                ' Fourth alarm, using the tim7 and tim8 pair.
                Dim myStreamReader As StreamReader = New StreamReader(myFileStream4)

                Dim ala4_in As String = myStreamReader.ReadLine()
                Dim sou4_in As String = myStreamReader.ReadLine()
                Dim memo4_in As String = myStreamReader.ReadLine()
                Dim lpath4_in As String = myStreamReader.ReadLine()
                Dim snooze4_in As String = myStreamReader.ReadLine()
                Dim reac4_in As String = myStreamReader.ReadLine()
                Dim opt4_in As String = myStreamReader.ReadLine()
                Dim tim7_in As String = myStreamReader.ReadLine()
                Dim tim8_in As String = myStreamReader.ReadLine()

                ala4 = ala4_in
                sou4 = sou4_in
                memo4 = memo4_in
                lpath4 = lpath4_in
                snooze4 = snooze4_in
                reac4 = reac4_in
                opt4 = opt4_in
                tim8 = tim8_in

                If ala4 = "" Then
                    aPicture4.Visible = False
                    CheckBox4.Enabled = True
                Else
                    aPicture4.Visible = True
                    CheckBox4.Enabled = False
                End If

                If snooze4 = "y" Then
                    sPicture4.Visible = True
                Else
                    sPicture4.Visible = False
                End If

                If Not IsDate(tim7_in) Then
                    tim7 = tim7
                Else
                    tim7 = CDate(tim7_in)
                End If

                myStreamReader.Close()
            End If

            'Read the file using the StreamReader class
            If myFileStream5 IsNot Nothing AndAlso myFileStream5.CanRead Then
                ' Fifth alarm, using the tim9 and tim10 pair.
                Dim myStreamReader As StreamReader = New StreamReader(myFileStream5)

                Dim ala5_in As String = myStreamReader.ReadLine()
                Dim sou5_in As String = myStreamReader.ReadLine()
                Dim memo5_in As String = myStreamReader.ReadLine()
                Dim lpath5_in As String = myStreamReader.ReadLine()
                Dim snooze5_in As String = myStreamReader.ReadLine()
                Dim reac5_in As String = myStreamReader.ReadLine()
                Dim opt5_in As String = myStreamReader.ReadLine()
                Dim tim9_in As String = myStreamReader.ReadLine()
                Dim tim10_in As String = myStreamReader.ReadLine()

                ala5 = ala5_in
                sou5 = sou5_in
                memo5 = memo5_in
                lpath5 = lpath5_in
                snooze5 = snooze5_in
                reac5 = reac5_in
                opt5 = opt5_in
                tim10 = tim10_in

                If ala5 = "" Then
                    aPicture5.Visible = False
                    CheckBox5.Enabled = True
                Else
                    aPicture5.Visible = True
                    CheckBox5.Enabled = False
                End If

                If snooze5 = "y" Then
                    sPicture5.Visible = True
                Else
                    sPicture5.Visible = False
                End If

                If Not IsDate(tim9_in) Then
                    tim9 = tim9
                Else
                    tim9 = CDate(tim9_in)
                End If

                myStreamReader.Close()
            End If
            ' Each stream that was read has already been closed through its reader, and a second
            ' Close on a FileStream has no further effect.
            If myFileStream IsNot Nothing Then myFileStream.Close()
            If myFileStream2 IsNot Nothing Then myFileStream2.Close()
            If myFileStream3 IsNot Nothing Then myFileStream3.Close()
            If myFileStream6 IsNot Nothing Then myFileStream6.Close()
            If myFileStream4 IsNot Nothing Then myFileStream4.Close()
            If myFileStream5 IsNot Nothing Then myFileStream5.Close()
        End Try
        ' ext is the snooze length in minutes that Form1_KeyDown adds to the current time.
        ext = 5
        Me.MenuItem20.Checked = True


        ' CloneMenu makes separate copies of these items for the right-click menu built below, and
        ' the originals stay where they are.
        Dim cmItem5 As System.Windows.Forms.MenuItem = Me.MenuItem5.CloneMenu
        Dim cmItem9 As System.Windows.Forms.MenuItem = Me.MenuItem9.CloneMenu
        Dim cmItem10 As System.Windows.Forms.MenuItem = Me.MenuItem10.CloneMenu
        Dim cmItem11 As System.Windows.Forms.MenuItem = Me.MenuItem11.CloneMenu
        Dim cmItem12 As System.Windows.Forms.MenuItem = Me.MenuItem12.CloneMenu
        Dim cmItem14 As System.Windows.Forms.MenuItem = Me.MenuItem14.CloneMenu
        Dim cmItem15 As System.Windows.Forms.MenuItem = Me.MenuItem15.CloneMenu
        Dim cmItem2 As System.Windows.Forms.MenuItem = Me.MenuItem2.CloneMenu
        Dim cmItem16 As System.Windows.Forms.MenuItem = Me.MenuItem16.CloneMenu
        Dim cmItem17 As System.Windows.Forms.MenuItem = Me.MenuItem17.CloneMenu
        Dim cmItem8 As System.Windows.Forms.MenuItem = Me.MenuItem8.CloneMenu
        Dim cmItem13 As System.Windows.Forms.MenuItem = Me.MenuItem13.CloneMenu

        ' 456 matches the height the background bitmap was scaled to when it was loaded.
        Me.Height = 456

        ' Lets the form see KeyDown before its child controls, so the space bar reaches
        ' Form1_KeyDown even when a button or checkbox has focus.
        KeyPreview = True

        ' One tick per second. Each tick rings the alarms whose second has come since the last.
        Timer1.Interval = 1000
        Timer1.Enabled = True

        Me.Panel1.Visible = False

        ' Every themed control copies timeLabel's colours. By this point those hold either the
        ' values from bgp or the defaults, so the whole form follows those two colours.
        Me.Panel1.BackColor = timeLabel.BackColor
        ' Each colour dialog is preset to the colour currently in use, so it opens on that colour.
        Me.ColorDialog1.Color = timeLabel.BackColor
        Me.ColorDialog2.Color = timeLabel.ForeColor
        Me.atLabel.ForeColor = timeLabel.ForeColor
        Me.atLabel.BackColor = timeLabel.BackColor
        Me.CheckBox1.ForeColor = timeLabel.ForeColor
        Me.CheckBox2.ForeColor = timeLabel.ForeColor
        Me.CheckBox3.ForeColor = timeLabel.ForeColor
        Me.CheckBox4.ForeColor = timeLabel.ForeColor
        Me.CheckBox5.ForeColor = timeLabel.ForeColor
        Me.amRadioButton.ForeColor = timeLabel.ForeColor
        Me.pmRadioButton.ForeColor = timeLabel.ForeColor
        Me.aButton.ForeColor = timeLabel.ForeColor
        Me.cancButton.ForeColor = timeLabel.ForeColor
        Me.LinkLabel1.LinkColor = timeLabel.ForeColor
        Me.memoLabel.ForeColor = Me.timeLabel.ForeColor
        Me.memoLabel.BackColor = Me.timeLabel.BackColor
        Me.memLabel.ForeColor = Me.timeLabel.ForeColor
        Me.starLabel.ForeColor = Me.timeLabel.ForeColor
        Me.starLabel2.ForeColor = Me.timeLabel.ForeColor
        Me.starLabel3.ForeColor = Me.timeLabel.ForeColor
        Me.starLabel4.ForeColor = Me.timeLabel.ForeColor
        Me.starLabel5.ForeColor = Me.timeLabel.ForeColor
        Me.aPicture.BackColor = Me.timeLabel.BackColor
        Me.aPicture2.BackColor = Me.timeLabel.BackColor
        Me.aPicture3.BackColor = Me.timeLabel.BackColor
        Me.aPicture4.BackColor = Me.timeLabel.BackColor
        Me.aPicture5.BackColor = Me.timeLabel.BackColor
        Me.sPicture.BackColor = Me.timeLabel.BackColor
        Me.sPicture2.BackColor = Me.timeLabel.BackColor
        Me.sPicture3.BackColor = Me.timeLabel.BackColor
        Me.sPicture4.BackColor = Me.timeLabel.BackColor
        Me.sPicture5.BackColor = Me.timeLabel.BackColor
        Me.starLabel.BackColor = Me.timeLabel.BackColor
        Me.starLabel2.BackColor = Me.timeLabel.BackColor
        Me.starLabel3.BackColor = Me.timeLabel.BackColor
        Me.starLabel4.BackColor = Me.timeLabel.BackColor
        Me.starLabel5.BackColor = Me.timeLabel.BackColor
        Me.reLabel.ForeColor = Me.timeLabel.ForeColor
        Me.reLabel.BackColor = Me.timeLabel.BackColor
        Me.ringLabel.ForeColor = Me.timeLabel.ForeColor
        Me.ringLabel.BackColor = Me.timeLabel.BackColor

        ' The order of these Add calls fixes the indexes: cmItem15 lands at index 7 and cmItem17
        ' at index 8, and the Checked lines at the end rely on that.
        cm.MenuItems.Add(cmItem5)
        cm.MenuItems.Add(cmItem9)
        cm.MenuItems.Add(cmItem10)
        cm.MenuItems.Add(cmItem11)
        cm.MenuItems.Add(cmItem12)
        cm.MenuItems.Add(cmItem13)
        cm.MenuItems.Add(cmItem14)
        cm.MenuItems.Add(cmItem15)
        cm.MenuItems.Add(cmItem17)
        cm.MenuItems.Add(cmItem16)
        cm.MenuItems.Add(cmItem8)
        cm.MenuItems.Add(cmItem2)
        Me.ContextMenu = cm
        Me.Menu = MainMenu1
        ' The clones were made before these items were checked and are separate objects, so each
        ' check mark is set twice: on the main item and on its copy at index 7 or 8.
        Me.MenuItem15.Checked = True
        cm.MenuItems(7).Checked = True
        Me.MenuItem17.Checked = True
        cm.MenuItems(8).Checked = True
    End Sub

    ''' <summary>
    ''' The five blocks are independent of each other, so one Space press snoozes every alarm whose
    ''' ring timer is currently running.
    ''' </summary>
    Public Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Space And Timer2.Enabled Then
            ' Storing the Date in the String field gives the same text format that
            ' Timer1_Tick writes into timeLabel. Example: a press at 7:00:00 with ext = 5 stores
            ' the text for 7:05:00.
            tot = DateTime.Now.AddMinutes(ext)
            ala = tot
            ' Form1_Load reads this "y" on the next start and shows the snooze icon.
            snooze = "y"

            ' FileMode.Create truncates the file and FileShare.None blocks other opens during the
            ' write. All nine lines are therefore written fresh in the order Form1_Load reads
            ' them, including the values that did not change.
            Dim my As New FileStream(Alarm, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Dim fileWriter As New StreamWriter(my)

            fileWriter.WriteLine(ala)
            fileWriter.WriteLine(sou)
            fileWriter.WriteLine(memo)
            fileWriter.WriteLine(lpath)
            fileWriter.WriteLine(snooze)
            fileWriter.WriteLine(reac)
            fileWriter.WriteLine(opt)
            ' tim is written in whatever text form it converts to, and Form1_Load reads it back
            ' with IsDate and CDate. That text must stay readable in the current culture, or the
            ' value is not restored.
            fileWriter.WriteLine(tim)
            fileWriter.WriteLine(tim2)
            fileWriter.Flush()
            fileWriter.Close()
            my.Close()

            ' MCI's STOP command takes a device name, so sou has to match the name under which the
            ' sound was opened.
            mciSendString("STOP " & sou, String.Empty, 0, 0)

            ' Turning off the ring timer ends this alarm's ringing state. Timer1_Tick starts it
            ' again when the new ala time comes due.
            Timer2.Enabled = False
            ' atLabel and memoLabel are shared by all five alarms, so snoozing any one of them
            ' hides both.
            Me.atLabel.Visible = False
            Me.memoLabel.Visible = False
            Me.starLabel.Visible = False
            ' Both icons show afterward: the alarm is still set and is now snoozed.
            Me.sPicture.Visible = True
            Me.aPicture.Visible = True
        End If

        ' Same as above for alarm 2 and its ring timer Timer3. tot is reused as a scratch value by
        ' each block.
        If e.KeyCode = Keys.Space And Timer3.Enabled Then
            tot = DateTime.Now.AddMinutes(ext)
            ala2 = tot
            snooze2 = "y"

            Dim my As New FileStream(Alarm2, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Dim fileWriter As New StreamWriter(my)

            fileWriter.WriteLine(ala2)
            fileWriter.WriteLine(sou2)
            fileWriter.WriteLine(memo2)
            fileWriter.WriteLine(lpath2)
            fileWriter.WriteLine(snooze2)
            fileWriter.WriteLine(reac2)
            fileWriter.WriteLine(opt2)
            fileWriter.WriteLine(tim3)
            fileWriter.WriteLine(tim4)
            fileWriter.Flush()
            fileWriter.Close()
            my.Close()

            mciSendString("STOP " & sou2, String.Empty, 0, 0)

            Timer3.Enabled = False
            Me.atLabel.Visible = False
            Me.memoLabel.Visible = False
            Me.starLabel2.Visible = False
            Me.sPicture2.Visible = True
            Me.aPicture2.Visible = True
        End If

        ' Alarm 3, with ring timer Timer4.
        If e.KeyCode = Keys.Space And Timer4.Enabled Then
            tot = DateTime.Now.AddMinutes(ext)
            ala3 = tot
            snooze3 = "y"

            Dim my As New FileStream(Alarm3, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Dim fileWriter As New StreamWriter(my)

            fileWriter.WriteLine(ala3)
            fileWriter.WriteLine(sou3)
            fileWriter.WriteLine(memo3)
            fileWriter.WriteLine(lpath3)
            fileWriter.WriteLine(snooze3)
            fileWriter.WriteLine(reac3)
            fileWriter.WriteLine(opt3)
            fileWriter.WriteLine(tim5)
            fileWriter.WriteLine(tim6)
            fileWriter.Flush()
            fileWriter.Close()
            my.Close()

            mciSendString("STOP " & sou3, String.Empty, 0, 0)

            Timer4.Enabled = False
            Me.atLabel.Visible = False
            Me.memoLabel.Visible = False
            Me.starLabel3.Visible = False
            Me.sPicture3.Visible = True
            Me.aPicture3.Visible = True
        End If

        ' Alarm 4, with ring timer Timer5.
        If e.KeyCode = Keys.Space And Timer5.Enabled Then
            tot = DateTime.Now.AddMinutes(ext)
            ala4 = tot
            snooze4 = "y"

            Dim my As New FileStream(Alarm4, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Dim fileWriter As New StreamWriter(my)

            fileWriter.WriteLine(ala4)
            fileWriter.WriteLine(sou4)
            fileWriter.WriteLine(memo4)
            fileWriter.WriteLine(lpath4)
            fileWriter.WriteLine(snooze4)
            fileWriter.WriteLine(reac4)
            fileWriter.WriteLine(opt4)
            fileWriter.WriteLine(tim7)
            fileWriter.WriteLine(tim8)
            fileWriter.Flush()
            fileWriter.Close()
            my.Close()

            mciSendString("STOP " & sou4, String.Empty, 0, 0)

            Timer5.Enabled = False
            Me.atLabel.Visible = False
            Me.memoLabel.Visible = False
            Me.starLabel4.Visible = False
            Me.sPicture4.Visible = True
            Me.aPicture4.Visible = True
        End If

        ' Alarm 5, with ring timer Timer6.
        If e.KeyCode = Keys.Space And Timer6.Enabled Then
            tot = DateTime.Now.AddMinutes(ext)
            ala5 = tot
            snooze5 = "y"

            Dim my As New FileStream(Alarm5, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Dim fileWriter As New StreamWriter(my)

            fileWriter.WriteLine(ala5)
            fileWriter.WriteLine(sou5)
            fileWriter.WriteLine(memo5)
            fileWriter.WriteLine(lpath5)
            fileWriter.WriteLine(snooze5)
            fileWriter.WriteLine(reac5)
            fileWriter.WriteLine(opt5)
            fileWriter.WriteLine(tim9)
            fileWriter.WriteLine(tim10)
            fileWriter.Flush()
            fileWriter.Close()
            my.Close()

            mciSendString("STOP " & sou5, String.Empty, 0, 0)

            Timer6.Enabled = False
            Me.atLabel.Visible = False
            Me.memoLabel.Visible = False
            Me.starLabel5.Visible = False
            Me.sPicture5.Visible = True
            Me.aPicture5.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Runs every second once Form1_Load enables Timer1. It updates the clock text, rings any due
    ''' alarms and records the tick for the next call to Due.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' With Option Strict Off this assigns DateTime.Now's default string for the current
        ' culture. Alarm times must be stored in a form CDate reads back in that culture.
        timeLabel.Text = DateTime.Now
        ' DayOfWeek.ToString gives the English day name, so the tray tooltip reads like "Monday, "
        ' followed by the same date-time text.
        Me.NotifyIcon1.Text = DateTime.Now.DayOfWeek.ToString & ", " & DateTime.Now
        ' A tick can come late and skip a second, so Due rings an alarm on the first tick at or
        ' after its time.
        If Due(ala) Then
            ' The running ring timer is what Form1_KeyDown checks to decide whether Space should
            ' snooze this alarm.
            Timer2.Interval = 2000
            Timer2.Enabled = True
            ' Show, TopMost and Activate bring the form forward even when the minimized check at
            ' the end of this method has hidden it.
            Me.Show()
            Me.TopMost = True
            Me.Activate()
            ' The form is restored here, before that final check, so a form that is ringing is not
            ' hidden again on the same tick.
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
            End If

        End If

        ' Alarm n rings through Timer(n+1), so alarm 2 uses Timer3.
        If Due(ala2) Then
            Timer3.Interval = 2000
            Timer3.Enabled = True
            Me.Show()
            Me.TopMost = True
            Me.Activate()
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
            End If
        End If

        If Due(ala3) Then
            Timer4.Interval = 2000
            Timer4.Enabled = True
            Me.Show()
            Me.TopMost = True
            Me.Activate()
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
            End If
        End If

        If Due(ala4) Then
            Timer5.Interval = 2000
            Timer5.Enabled = True
            Me.Show()
            Me.TopMost = True
            Me.Activate()
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
            End If
        End If

        If Due(ala5) Then
            Timer6.Interval = 2000
            Timer6.Enabled = True
            Me.Show()
            Me.TopMost = True
            Me.Activate()
            If Me.WindowState = FormWindowState.Minimized Then
                Me.WindowState = FormWindowState.Normal
            End If
        End If

        ' Hiding a minimized window takes it off the screen, and NotifyIcon1, whose text is set
        ' above, stays as the way back to it.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Visible = False
        End If
        ' Reading the label back gives whole seconds, because the default date-time text has no
        ' fractions. This update comes after all five Due checks so that each check compares
        ' against the previous tick. Example: ticks at 7:04:59 and then 7:05:01 still ring a
        ' 7:05:00 alarm, and on the next tick, with lastTick at 7:05:01, that alarm is not rung
        ' again.
        lastTick = CDate(timeLabel.Text)
    End Sub

    ''' <summary>
    ''' True when the alarm text is a time after the last tick's second and no later than this
    ''' tick's, so each alarm rings once. Empty or unreadable text is never due.
    ''' </summary>
    Private Function Due(ByVal alarmText As String) As Boolean
        ' IsDate is checked first and AndAlso stops at the first False, so CDate is never called
        ' on text it cannot read. Example: with lastTick at 7:04:59 and the clock at 7:05:00, an
        ' alarm at 7:05:00 is due, while one at 7:04:59 is not, because it equals lastTick.
        Return IsDate(alarmText) AndAlso CDate(alarmText) > lastTick AndAlso CDate(alarmText) <= CDate(timeLabel.Text)
    End Function

End Class

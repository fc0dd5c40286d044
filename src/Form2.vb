''' <summary>
''' Shows help topics: choosing an entry in ListBox1 puts that topic's text in Label2 and sets which
''' of two pictures are shown above it. On load, the form shows a welcome text with both pictures
''' hidden. Each later selection replaces the text and the visibility of Panel1, PictureBox1 and
''' PictureBox2. Every topic branch sets all three flags itself, so no picture state carries over
''' from the previous topic.
''' </summary>
Public Class Form2

    ''' <summary>
    ''' Runs one separate If per topic rather than an ElseIf chain, so every title is tested on each
    ''' selection. Because the titles are all different, at most one branch runs. If no title
    ''' matches, the panel, the pictures and the text stay as they were.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        ' Each title is compared as exact text with the selected item, including case, spacing and
        ' the leading " - " on sub-topics. A list entry whose text differs by even one character
        ' will never show its help.
        If ListBox1.SelectedItem = "Setting the Alarms" Then

            Panel1.Visible = True
            PictureBox1.Visible = True
            PictureBox2.Visible = False

            Label2.Text = "To set an alarm go to, options >> alarm >> set alarm. The set alarm interface will then display. Simply choose which alarm to set, Date(from the calendar), Time(Hour and minute, AM or PM), recurrence, alarm ring, and short personal memo(optional).  Then click the set alarm button.  When the alarm is set you will see the alarm icon(pictured above) on the clock face.  *To review an alarm that is set hover the mouse pointer over the alarm icon to display the time and memo for that alarm."

        End If
        ' The " - " sub-topics belong to alarm setup, so they show the same picture setup as the
        ' main alarm topic: PictureBox1 on and PictureBox2 off.
        If ListBox1.SelectedItem = " - Set Alarm Ring" Then

            Panel1.Visible = True
            PictureBox1.Visible = True
            PictureBox2.Visible = False

            Label2.Text = "Each alarm may have it's own personal ring.  Use the Set Alarm Ring hyperlink (located in the set alarm inerface) to browse your computer for an .MP3 or .WAV audio file.  Once a ring is chosen the file name will appear below the hyperlink.  *If no file is chosen a default ring will play when the alarm goes off."

        End If
        ' The text reads as one sentence in the label, so its wording must stay in line with the
        ' recurrence prompt the text describes.
        If ListBox1.SelectedItem = " - Recurrence" Then
            Panel1.Visible = True
            PictureBox1.Visible = True
            PictureBox2.Visible = False

            Label2.Text = "The recurrence option (located in the set alarm interface) allows you to select a repeated time for each alarm.  The choices are - Just this once, Every day, Every week, or Every Month.  For example, if you wake up every morning at 8:00 am then set the recurrence of your alarm to every day. When your alarm goes off and you left click the alarm icon to shut it off, it will ask if you'd like to keep the scheduled setting for the next recurrence. If you choose yes the alarm will set itself for the scheduled time or If you choose no the the alarm will be shut off completely."
        End If

        If ListBox1.SelectedItem = " - Short Personal Memo" Then

            Panel1.Visible = True
            PictureBox1.Visible = True
            PictureBox2.Visible = False

            Label2.Text = "Adding a short personal memo to your alarm is a great way to remember what the alarm is for.  For example, if you set an alarm for 2:00 pm you may forget what you had to do at 2:00 pm. To avoid that you can set a personal memo saying 'Pick up Kids' or whatever fits your situation.  The text box for adding a short personal memo is located in the set alarm interface and is optional."
        End If

        ' This is the only topic that turns PictureBox2 on, because its text refers to a second
        ' icon shown next to the alarm icon.
        If ListBox1.SelectedItem = "Alarm snooze" Then
            Panel1.Visible = True
            PictureBox1.Visible = True
            ' Example: after "Alarm snooze" is chosen, both pictures are visible. If " -
            ' Recurrence" is chosen next, its branch sets PictureBox2 back to False, so only
            ' PictureBox1 remains.
            PictureBox2.Visible = True

            Label2.Text = "The snooze for your alarms is set to 5 minutes(default). To set a different snooze length goto, options >> alarm >> snooze length, to set a new snooze time.  When your alarm goes off press the space bar when the screen is active to start snooze mode.  The snooze icon(pictured above) will apear next to the alarm icon to show snooze mode. "

        End If

        ' The matched title reads "Shutting of" and not "Shutting off", so the list entry must use
        ' that same spelling for this branch to run.
        If ListBox1.SelectedItem = "Shutting of an Alarm" Then
            Panel1.Visible = True
            PictureBox1.Visible = True
            PictureBox2.Visible = False

            Label2.Text = "To shut off any set or snoozed alarm simply left click on the alarm icon.  If recurrence is set, a message box will appear to ask you if you'd like to keep the alarm set for the recurring date and time.  If you select yes, the alarm will set it's self for the next recurrence.  If no is selected the the alarm will shut off completely."
        End If

        ' From this topic down, the topics deal with look, tray and window settings, not alarms,
        ' so both pictures are hidden. The alarm and snooze pictures would not fit their text.
        If ListBox1.SelectedItem = "Customizing Your Clock" Then
            Panel1.Visible = True
            PictureBox1.Visible = False
            PictureBox2.Visible = False

            Label2.Text = "There are a number of options for customizing the look of your clock. Go to, options >> customize look. Then you may select the clock face text color, the clock face background color, or add any picture (.jpg,.gif,.bmp) to the applications background. Be as creative as you'd like."
        End If

        If ListBox1.SelectedItem = "Sending to system tray" Then
            Panel1.Visible = True
            PictureBox1.Visible = False
            PictureBox2.Visible = False

            Label2.Text = "If you need to set the clock in the system tray go to, options >> send to tray, or you can simply click the minimize button.  The clock will then be hidden off of your desktop.  To bring the clock back on screen left click the application icon in the system tray."
        End If

        If ListBox1.SelectedItem = "Never on top feature" Then
            Panel1.Visible = True
            PictureBox1.Visible = False
            PictureBox2.Visible = False

            Label2.Text = "This option will allow the clock to run in the background while not upsetting your open applications. To set this go to, options >> clock settings >> Never on Top."
        End If

        If ListBox1.SelectedItem = "Always on top feature" Then
            Panel1.Visible = True
            PictureBox1.Visible = False
            PictureBox2.Visible = False

            Label2.Text = "The always on top feature(default) will allow the clock to dominate any other open programs that may be running behind it.  To set this feature go to, options >> clock settings >> always on top."
        End If

        If ListBox1.SelectedItem = "Changing clock sizes" Then
            Panel1.Visible = True
            PictureBox1.Visible = False
            PictureBox2.Visible = False

            Label2.Text = "There are two different clock sizes that you can use with your clock.  You may choose a normal size(default) or use a smaller size that will surround the clock face as to not take up a large amount of desktop space.  To set your clock size go to, options >> clock settings, then click on your size of choice."
        End If
    End Sub

    ''' <summary>
    ''' Sets the state shown before any topic is picked: the panel is visible, the pictures are
    ''' hidden and a welcome message is in Label2.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Panel1.Visible = True
        ' Both pictures start hidden, matching the non-alarm topics, because the welcome text
        ' refers to neither icon.
        Me.PictureBox1.Visible = False
        Me.PictureBox2.Visible = False
        ' This text stays until a matching topic is selected, since no branch in the selection
        ' handler restores it.
        Me.Label2.Text = "Thank you for using Desk Clock pro v1.0.1!  These instructions will provide a complete overview of all the programs options and can be used as a reference.  If you still need help, found a bug in the software, or would like to comment about the program, please visit our website at the address below."
    End Sub

End Class

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.timeLabel = New System.Windows.Forms.Label
        Me.aPicture = New System.Windows.Forms.PictureBox
        Me.calMonth = New System.Windows.Forms.MonthCalendar
        Me.aButton = New System.Windows.Forms.Button
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.atLabel = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.amRadioButton = New System.Windows.Forms.RadioButton
        Me.pmRadioButton = New System.Windows.Forms.RadioButton
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.aPicture2 = New System.Windows.Forms.PictureBox
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.reLabel = New System.Windows.Forms.Label
        Me.ringLabel = New System.Windows.Forms.Label
        Me.memLabel = New System.Windows.Forms.Label
        Me.memoTextBox = New System.Windows.Forms.TextBox
        Me.cancButton = New System.Windows.Forms.Button
        Me.souLabel = New System.Windows.Forms.Label
        Me.ColorDialog2 = New System.Windows.Forms.ColorDialog
        Me.memoLabel = New System.Windows.Forms.Label
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.aPicture3 = New System.Windows.Forms.PictureBox
        Me.aPicture4 = New System.Windows.Forms.PictureBox
        Me.aPicture5 = New System.Windows.Forms.PictureBox
        Me.sPicture = New System.Windows.Forms.PictureBox
        Me.sPicture2 = New System.Windows.Forms.PictureBox
        Me.sPicture3 = New System.Windows.Forms.PictureBox
        Me.sPicture4 = New System.Windows.Forms.PictureBox
        Me.sPicture5 = New System.Windows.Forms.PictureBox
        Me.starLabel = New System.Windows.Forms.Label
        Me.starLabel2 = New System.Windows.Forms.Label
        Me.starLabel3 = New System.Windows.Forms.Label
        Me.starLabel4 = New System.Windows.Forms.Label
        Me.starLabel5 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'timeLabel
        '
        Me.timeLabel.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.timeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.timeLabel.Location = New System.Drawing.Point(8, 16)
        Me.timeLabel.Name = "timeLabel"
        Me.timeLabel.Size = New System.Drawing.Size(288, 48)
        Me.timeLabel.TabIndex = 12
        Me.timeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'aPicture
        '
        Me.aPicture.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.aPicture.Image = CType(resources.GetObject("aPicture.Image"), System.Drawing.Image)
        Me.aPicture.Location = New System.Drawing.Point(16, 16)
        Me.aPicture.Name = "aPicture"
        Me.aPicture.Size = New System.Drawing.Size(16, 16)
        Me.aPicture.TabIndex = 13
        Me.aPicture.TabStop = False
        Me.aPicture.Visible = False
        '
        'calMonth
        '
        Me.calMonth.Location = New System.Drawing.Point(8, 8)
        Me.calMonth.MaxSelectionCount = 1
        Me.calMonth.MinDate = New Date(2006, 1, 1, 0, 0, 0, 0)
        Me.calMonth.Name = "calMonth"
        Me.calMonth.TabIndex = 16
        '
        'aButton
        '
        Me.aButton.Location = New System.Drawing.Point(48, 296)
        Me.aButton.Name = "aButton"
        Me.aButton.TabIndex = 25
        Me.aButton.Text = "Se&t Alarm"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3, Me.MenuItem7})
        Me.MainMenu1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "E&xit"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem6, Me.MenuItem18, Me.MenuItem13})
        Me.MenuItem3.Text = "&Options"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem19})
        Me.MenuItem4.Text = "A&larm "
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "S&et Alarm"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 1
        Me.MenuItem19.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem20, Me.MenuItem21, Me.MenuItem22, Me.MenuItem23})
        Me.MenuItem19.Text = "&Snooze Length"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 0
        Me.MenuItem20.Text = "5 Minutes (Default)"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 1
        Me.MenuItem21.Text = "10 Minutes"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 2
        Me.MenuItem22.Text = "15 Minutes"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 3
        Me.MenuItem23.Text = "20 Minutes"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem10, Me.MenuItem11, Me.MenuItem12})
        Me.MenuItem6.Text = "&Customize Look"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.Text = "Clock Text Color"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.Text = "C&lock Background Color"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 2
        Me.MenuItem11.Text = "&Add Background Image"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 3
        Me.MenuItem12.Text = "&Remove Background Image"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 2
        Me.MenuItem18.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem15, Me.MenuItem14, Me.MenuItem17, Me.MenuItem16})
        Me.MenuItem18.Text = "Cloc&k Settings"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 0
        Me.MenuItem15.Text = "&Always on Top (Default)"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 1
        Me.MenuItem14.Text = "&Never on Top"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 2
        Me.MenuItem17.Text = "N&ormal Clock Size (Default)"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 3
        Me.MenuItem16.Text = "S&mall Clock Size"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 3
        Me.MenuItem13.Text = "S&end to Tray"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem8})
        Me.MenuItem7.Text = "A&bout"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 0
        Me.MenuItem8.Text = "&Instructions"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(48, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(8, 23)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = ":"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Desktop Clock"
        Me.NotifyIcon1.Visible = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Location = New System.Drawing.Point(152, 200)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(128, 16)
        Me.LinkLabel1.TabIndex = 30
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Set Alarm Ring"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'atLabel
        '
        Me.atLabel.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.atLabel.Location = New System.Drawing.Point(8, 48)
        Me.atLabel.Name = "atLabel"
        Me.atLabel.Size = New System.Drawing.Size(128, 16)
        Me.atLabel.TabIndex = 31
        Me.atLabel.Visible = False
        '
        'ComboBox1
        '
        Me.ComboBox1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.ComboBox1.Location = New System.Drawing.Point(8, 168)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox1.TabIndex = 32
        Me.ComboBox1.Text = "1"
        '
        'ComboBox2
        '
        Me.ComboBox2.Items.AddRange(New Object() {"00", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59"})
        Me.ComboBox2.Location = New System.Drawing.Point(56, 168)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(40, 21)
        Me.ComboBox2.TabIndex = 33
        Me.ComboBox2.Text = "00"
        '
        'amRadioButton
        '
        Me.amRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.amRadioButton.Location = New System.Drawing.Point(104, 168)
        Me.amRadioButton.Name = "amRadioButton"
        Me.amRadioButton.Size = New System.Drawing.Size(40, 24)
        Me.amRadioButton.TabIndex = 34
        Me.amRadioButton.Text = "AM"
        '
        'pmRadioButton
        '
        Me.pmRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.pmRadioButton.Checked = True
        Me.pmRadioButton.Location = New System.Drawing.Point(144, 168)
        Me.pmRadioButton.Name = "pmRadioButton"
        Me.pmRadioButton.Size = New System.Drawing.Size(40, 24)
        Me.pmRadioButton.TabIndex = 35
        Me.pmRadioButton.TabStop = True
        Me.pmRadioButton.Text = "PM"
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(216, 8)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(64, 24)
        Me.CheckBox1.TabIndex = 36
        Me.CheckBox1.Text = "Alarm 1"
        '
        'CheckBox2
        '
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Location = New System.Drawing.Point(216, 40)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(64, 24)
        Me.CheckBox2.TabIndex = 37
        Me.CheckBox2.Text = "Alarm 2"
        '
        'aPicture2
        '
        Me.aPicture2.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.aPicture2.Image = CType(resources.GetObject("aPicture2.Image"), System.Drawing.Image)
        Me.aPicture2.Location = New System.Drawing.Point(72, 16)
        Me.aPicture2.Name = "aPicture2"
        Me.aPicture2.Size = New System.Drawing.Size(16, 16)
        Me.aPicture2.TabIndex = 38
        Me.aPicture2.TabStop = False
        Me.aPicture2.Visible = False
        '
        'ColorDialog1
        '
        Me.ColorDialog1.Color = System.Drawing.Color.White
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "Image Files (*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.CheckBox5)
        Me.Panel1.Controls.Add(Me.CheckBox4)
        Me.Panel1.Controls.Add(Me.CheckBox3)
        Me.Panel1.Controls.Add(Me.ComboBox3)
        Me.Panel1.Controls.Add(Me.reLabel)
        Me.Panel1.Controls.Add(Me.ringLabel)
        Me.Panel1.Controls.Add(Me.memLabel)
        Me.Panel1.Controls.Add(Me.memoTextBox)
        Me.Panel1.Controls.Add(Me.cancButton)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.souLabel)
        Me.Panel1.Controls.Add(Me.calMonth)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.ComboBox2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.amRadioButton)
        Me.Panel1.Controls.Add(Me.pmRadioButton)
        Me.Panel1.Controls.Add(Me.aButton)
        Me.Panel1.Location = New System.Drawing.Point(8, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(288, 328)
        Me.Panel1.TabIndex = 41
        '
        'CheckBox5
        '
        Me.CheckBox5.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox5.Location = New System.Drawing.Point(216, 136)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(64, 24)
        Me.CheckBox5.TabIndex = 53
        Me.CheckBox5.Text = "Alarm 5"
        '
        'CheckBox4
        '
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox4.Location = New System.Drawing.Point(216, 104)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(64, 24)
        Me.CheckBox4.TabIndex = 52
        Me.CheckBox4.Text = "Alarm 4"
        '
        'CheckBox3
        '
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.Location = New System.Drawing.Point(216, 72)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(64, 24)
        Me.CheckBox3.TabIndex = 51
        Me.CheckBox3.Text = "Alarm 3"
        '
        'ComboBox3
        '
        Me.ComboBox3.Items.AddRange(New Object() {"This time only", "Every day", "Every week", "Every month"})
        Me.ComboBox3.Location = New System.Drawing.Point(8, 216)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(88, 21)
        Me.ComboBox3.TabIndex = 50
        Me.ComboBox3.Text = "This time only"
        '
        'reLabel
        '
        Me.reLabel.Location = New System.Drawing.Point(8, 200)
        Me.reLabel.Name = "reLabel"
        Me.reLabel.Size = New System.Drawing.Size(88, 16)
        Me.reLabel.TabIndex = 49
        Me.reLabel.Text = "Recurrence"
        Me.reLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ringLabel
        '
        Me.ringLabel.Location = New System.Drawing.Point(152, 216)
        Me.ringLabel.Name = "ringLabel"
        Me.ringLabel.Size = New System.Drawing.Size(128, 56)
        Me.ringLabel.TabIndex = 44
        Me.ringLabel.Visible = False
        '
        'memLabel
        '
        Me.memLabel.Location = New System.Drawing.Point(8, 248)
        Me.memLabel.Name = "memLabel"
        Me.memLabel.Size = New System.Drawing.Size(104, 16)
        Me.memLabel.TabIndex = 43
        Me.memLabel.Text = "Short alarm memo :"
        '
        'memoTextBox
        '
        Me.memoTextBox.Location = New System.Drawing.Point(8, 264)
        Me.memoTextBox.MaxLength = 12
        Me.memoTextBox.Name = "memoTextBox"
        Me.memoTextBox.Size = New System.Drawing.Size(120, 20)
        Me.memoTextBox.TabIndex = 42
        Me.memoTextBox.Text = ""
        '
        'cancButton
        '
        Me.cancButton.Location = New System.Drawing.Point(144, 296)
        Me.cancButton.Name = "cancButton"
        Me.cancButton.TabIndex = 41
        Me.cancButton.Text = "&Cancel"
        '
        'souLabel
        '
        Me.souLabel.BackColor = System.Drawing.Color.Transparent
        Me.souLabel.Location = New System.Drawing.Point(256, 296)
        Me.souLabel.Name = "souLabel"
        Me.souLabel.Size = New System.Drawing.Size(24, 24)
        Me.souLabel.TabIndex = 40
        Me.souLabel.Visible = False
        '
        'memoLabel
        '
        Me.memoLabel.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.memoLabel.Location = New System.Drawing.Point(136, 48)
        Me.memoLabel.Name = "memoLabel"
        Me.memoLabel.Size = New System.Drawing.Size(152, 16)
        Me.memoLabel.TabIndex = 42
        Me.memoLabel.Visible = False
        '
        'aPicture3
        '
        Me.aPicture3.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.aPicture3.Image = CType(resources.GetObject("aPicture3.Image"), System.Drawing.Image)
        Me.aPicture3.Location = New System.Drawing.Point(128, 16)
        Me.aPicture3.Name = "aPicture3"
        Me.aPicture3.Size = New System.Drawing.Size(16, 16)
        Me.aPicture3.TabIndex = 44
        Me.aPicture3.TabStop = False
        Me.aPicture3.Visible = False
        '
        'aPicture4
        '
        Me.aPicture4.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.aPicture4.Image = CType(resources.GetObject("aPicture4.Image"), System.Drawing.Image)
        Me.aPicture4.Location = New System.Drawing.Point(184, 16)
        Me.aPicture4.Name = "aPicture4"
        Me.aPicture4.Size = New System.Drawing.Size(16, 16)
        Me.aPicture4.TabIndex = 47
        Me.aPicture4.TabStop = False
        Me.aPicture4.Visible = False
        '
        'aPicture5
        '
        Me.aPicture5.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.aPicture5.Image = CType(resources.GetObject("aPicture5.Image"), System.Drawing.Image)
        Me.aPicture5.Location = New System.Drawing.Point(240, 16)
        Me.aPicture5.Name = "aPicture5"
        Me.aPicture5.Size = New System.Drawing.Size(16, 16)
        Me.aPicture5.TabIndex = 48
        Me.aPicture5.TabStop = False
        Me.aPicture5.Visible = False
        '
        'sPicture
        '
        Me.sPicture.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.sPicture.Image = CType(resources.GetObject("sPicture.Image"), System.Drawing.Image)
        Me.sPicture.Location = New System.Drawing.Point(32, 16)
        Me.sPicture.Name = "sPicture"
        Me.sPicture.Size = New System.Drawing.Size(16, 16)
        Me.sPicture.TabIndex = 49
        Me.sPicture.TabStop = False
        Me.sPicture.Visible = False
        '
        'sPicture2
        '
        Me.sPicture2.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.sPicture2.Image = CType(resources.GetObject("sPicture2.Image"), System.Drawing.Image)
        Me.sPicture2.Location = New System.Drawing.Point(88, 16)
        Me.sPicture2.Name = "sPicture2"
        Me.sPicture2.Size = New System.Drawing.Size(16, 16)
        Me.sPicture2.TabIndex = 50
        Me.sPicture2.TabStop = False
        Me.sPicture2.Visible = False
        '
        'sPicture3
        '
        Me.sPicture3.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.sPicture3.Image = CType(resources.GetObject("sPicture3.Image"), System.Drawing.Image)
        Me.sPicture3.Location = New System.Drawing.Point(144, 16)
        Me.sPicture3.Name = "sPicture3"
        Me.sPicture3.Size = New System.Drawing.Size(16, 16)
        Me.sPicture3.TabIndex = 51
        Me.sPicture3.TabStop = False
        Me.sPicture3.Visible = False
        '
        'sPicture4
        '
        Me.sPicture4.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.sPicture4.Image = CType(resources.GetObject("sPicture4.Image"), System.Drawing.Image)
        Me.sPicture4.Location = New System.Drawing.Point(200, 16)
        Me.sPicture4.Name = "sPicture4"
        Me.sPicture4.Size = New System.Drawing.Size(16, 16)
        Me.sPicture4.TabIndex = 52
        Me.sPicture4.TabStop = False
        Me.sPicture4.Visible = False
        '
        'sPicture5
        '
        Me.sPicture5.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.sPicture5.Image = CType(resources.GetObject("sPicture5.Image"), System.Drawing.Image)
        Me.sPicture5.Location = New System.Drawing.Point(256, 16)
        Me.sPicture5.Name = "sPicture5"
        Me.sPicture5.Size = New System.Drawing.Size(16, 16)
        Me.sPicture5.TabIndex = 53
        Me.sPicture5.TabStop = False
        Me.sPicture5.Visible = False
        '
        'starLabel
        '
        Me.starLabel.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.starLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.starLabel.Location = New System.Drawing.Point(8, 16)
        Me.starLabel.Name = "starLabel"
        Me.starLabel.Size = New System.Drawing.Size(8, 8)
        Me.starLabel.TabIndex = 54
        Me.starLabel.Text = "*"
        Me.starLabel.Visible = False
        '
        'starLabel2
        '
        Me.starLabel2.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.starLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.starLabel2.Location = New System.Drawing.Point(64, 16)
        Me.starLabel2.Name = "starLabel2"
        Me.starLabel2.Size = New System.Drawing.Size(8, 8)
        Me.starLabel2.TabIndex = 55
        Me.starLabel2.Text = "*"
        Me.starLabel2.Visible = False
        '
        'starLabel3
        '
        Me.starLabel3.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.starLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.starLabel3.Location = New System.Drawing.Point(120, 16)
        Me.starLabel3.Name = "starLabel3"
        Me.starLabel3.Size = New System.Drawing.Size(8, 8)
        Me.starLabel3.TabIndex = 56
        Me.starLabel3.Text = "*"
        Me.starLabel3.Visible = False
        '
        'starLabel4
        '
        Me.starLabel4.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.starLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.starLabel4.Location = New System.Drawing.Point(176, 16)
        Me.starLabel4.Name = "starLabel4"
        Me.starLabel4.Size = New System.Drawing.Size(8, 8)
        Me.starLabel4.TabIndex = 57
        Me.starLabel4.Text = "*"
        Me.starLabel4.Visible = False
        '
        'starLabel5
        '
        Me.starLabel5.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.starLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.starLabel5.Location = New System.Drawing.Point(232, 16)
        Me.starLabel5.Name = "starLabel5"
        Me.starLabel5.Size = New System.Drawing.Size(8, 8)
        Me.starLabel5.TabIndex = 58
        Me.starLabel5.Text = "*"
        Me.starLabel5.Visible = False
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(306, 411)
        Me.Controls.Add(Me.starLabel5)
        Me.Controls.Add(Me.starLabel4)
        Me.Controls.Add(Me.starLabel3)
        Me.Controls.Add(Me.starLabel2)
        Me.Controls.Add(Me.starLabel)
        Me.Controls.Add(Me.sPicture5)
        Me.Controls.Add(Me.sPicture4)
        Me.Controls.Add(Me.sPicture3)
        Me.Controls.Add(Me.sPicture2)
        Me.Controls.Add(Me.sPicture)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.atLabel)
        Me.Controls.Add(Me.aPicture)
        Me.Controls.Add(Me.aPicture2)
        Me.Controls.Add(Me.memoLabel)
        Me.Controls.Add(Me.aPicture3)
        Me.Controls.Add(Me.aPicture4)
        Me.Controls.Add(Me.aPicture5)
        Me.Controls.Add(Me.timeLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.ShowInTaskbar = False
        Me.Text = "Desk Clock Pro v1.0.1"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region


End Class

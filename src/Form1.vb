' Defines a Windows Forms window and its entry point. Main starts the message loop on this form.
' The constructor builds the controls through InitializeComponent, and Dispose releases the
' designer's component container. The fields hold shared state in parallel groups of five (the
' base name, then 2 to 5), such as five settings-file paths built from the program folder. Win32
' functions from winmm.dll and kernel32.dll are declared here so the class can play sounds, send
' MCI command strings and convert long paths to short ones.
Imports System.Drawing.Font
Imports System.ComponentModel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' MyBase.New runs first. Field initializers then run before InitializeComponent, so those
    ''' fields exist when the controls are built. The WithEvents controls are Nothing until
    ''' InitializeComponent assigns them, so any code that uses them belongs after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True. On the finalizer path
        ' (False) they may already be gone. The Nothing check covers a form whose designer never
        ' created the container. The base Dispose runs in both cases.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, their Handles clauses bind to whatever
    ''' instance the field holds, and assigning a new instance moves the handlers to it.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents timeLabel As System.Windows.Forms.Label
    Friend WithEvents aPicture As System.Windows.Forms.PictureBox
    Friend WithEvents starLabel5 As System.Windows.Forms.Label
    Friend WithEvents calMonth As System.Windows.Forms.MonthCalendar
    Friend WithEvents aButton As System.Windows.Forms.Button
    Friend WithEvents starLabel4 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents starLabel3 As System.Windows.Forms.Label
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents atLabel As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents amRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents pmRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents aPicture2 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem

#End Region


    ''' <summary>
    ''' The object is created when this form instance is constructed, before InitializeComponent
    ''' runs.
    ''' </summary>
    Dim cm As New ContextMenu
    Dim zi As String


    Dim spath As String
    Dim spath2 As String
    Dim lpath As String
    Dim lpath2 As String
    Dim lpath3 As String
    Dim lpath4 As String
    Dim lpath5 As String
    Dim dy As String
    Dim dy2 As String
    Dim dy3 As String
    Dim dy4 As String
    Dim dy5 As String
    Dim sve As String
    Dim fa As String
    Dim cb As String
    Dim cf As String
    Dim org As System.Drawing.Bitmap
    ''' <summary>
    ''' The bound is the upper index, so the array has six elements, 0 through 5.
    ''' </summary>
    Dim b(5) As Integer
    Dim ala As String
    Dim ala2 As String
    Dim ala3 As String
    Dim ala4 As String
    Dim ala5 As String
    Dim sou As String
    Dim sou2 As String
    Dim sou3 As String
    Dim sou4 As String
    Dim sou5 As String
    Dim ext As Integer
    Dim snooze As String
    Dim snooze2 As String
    Dim snooze3 As String
    Dim snooze4 As String
    Dim snooze5 As String
    Dim reac As String
    Dim reac2 As String
    Dim reac3 As String
    Dim reac4 As String
    Dim reac5 As String
    Dim opt As String
    Dim opt2 As String
    Dim opt3 As String
    Dim opt4 As String
    Dim opt5 As String
    ''' <summary>
    ''' The odd-numbered tim fields are Date and the even-numbered ones are String.
    ''' </summary>
    Dim tim As Date
    Dim tim2 As String
    Dim tim3 As Date
    Dim tim4 As String
    Dim tim5 As Date
    Dim tim6 As String
    Dim tim7 As Date
    Dim tim8 As String
    Dim tim9 As Date
    Dim tim10 As String
    ''' <summary>The second shown by the last clock tick; alarms up to it have had their turn.</summary>
    Dim lastTick As Date = DateTime.Now
    Dim hh As String
    Dim mm As String
    Dim ss As String
    Dim mer As String
    Dim da As String
    Dim tot As String
    Dim memo As String
    Dim memo2 As String
    Dim memo3 As String
    Dim memo4 As String
    Dim memo5 As String
    ''' <summary>
    ''' The paths depend on Application.StartupPath, the folder of the executable, not the current
    ''' working directory. Each of the five groups gets its own file under the settings subfolder.
    ''' Nothing here checks that the folder or the files exist.
    ''' </summary>
    Dim Alarm As String = Application.StartupPath & "\settings\svaret.txt"
    Dim Alarm2 As String = Application.StartupPath & "\settings\svaret2.txt"
    Dim Alarm3 As String = Application.StartupPath & "\settings\svaret3.txt"
    Dim Alarm4 As String = Application.StartupPath & "\settings\svaret4.txt"
    Dim Alarm5 As String = Application.StartupPath & "\settings\svaret5.txt"
    ''' <summary>
    ''' This path is built the same way and sits in the same settings folder.
    ''' </summary>
    Dim bgp As String = Application.StartupPath & "\settings\bgp.txt"
    ''' <summary>
    ''' These six streams stay Nothing until assigned. Their declaration order does not follow their
    ''' numbering.
    ''' </summary>
    Dim myFileStream As System.IO.FileStream
    Dim myFileStream2 As System.IO.FileStream
    Dim myFileStream3 As System.IO.FileStream
    Dim myFileStream6 As System.IO.FileStream
    Dim myFileStream4 As System.IO.FileStream
    Dim myFileStream5 As System.IO.FileStream

    ''' <summary>
    ''' The A alias selects the ANSI entry point, so lpszName is marshaled as an ANSI string.
    ''' dwFlags takes the SND_ flag bits, and a nonzero return means success.
    ''' </summary>
    Public Declare Function PlaySound Lib "winmm.dll" Alias "PlaySoundA" (ByVal lpszName As String, ByVal hModule As Integer, ByVal dwFlags As Integer) As Integer
    ''' <summary>
    ''' The caller passes a String already padded to cchBuffer characters as lpszShortPath. The
    ''' result is the length written, or the size required if the buffer is too small, or 0 on
    ''' failure. Only that many characters of the buffer hold the path.
    ''' </summary>
    Public Declare Function GetShortPathName Lib "kernel32.dll" Alias "GetShortPathNameA" (ByVal lpszLongPath As String, ByVal lpszShortPath As String, ByVal cchBuffer As Integer) As Integer
    ''' <summary>
    ''' The command goes in as plain text. If a reply is wanted, lpstrReturnString must be
    ''' preallocated to uReturnLength characters. Zero means success and any other value is an MCI
    ''' error code.
    ''' </summary>
    Public Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer

    ''' <summary>
    ''' Windows Forms and the common dialogs (OpenFileDialog, ColorDialog) require a single-threaded
    ''' apartment. Application.Run blocks until this form closes.
    ''' </summary>
    <System.STAThread()> _
    Public Shared Sub Main()
        Application.Run(New Form1())
    End Sub

    ''' <summary>
    ''' These WithEvents controls are declared outside the designer region but follow the same rule:
    ''' they are Nothing until some code assigns them.
    ''' </summary>
    Friend WithEvents aPicture5 As System.Windows.Forms.PictureBox
    Friend WithEvents aPicture4 As System.Windows.Forms.PictureBox
    Friend WithEvents aPicture3 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents souLabel As System.Windows.Forms.Label
    Friend WithEvents starLabel2 As System.Windows.Forms.Label
    Friend WithEvents ringLabel As System.Windows.Forms.Label
    Friend WithEvents starLabel As System.Windows.Forms.Label
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents memLabel As System.Windows.Forms.Label
    Friend WithEvents cancButton As System.Windows.Forms.Button
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents memoLabel As System.Windows.Forms.Label
    Friend WithEvents memoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ColorDialog2 As System.Windows.Forms.ColorDialog
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents sPicture5 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents sPicture As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents sPicture4 As System.Windows.Forms.PictureBox
    Friend WithEvents sPicture3 As System.Windows.Forms.PictureBox
    Friend WithEvents reLabel As System.Windows.Forms.Label
    Friend WithEvents sPicture2 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
End Class

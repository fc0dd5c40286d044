Imports System.Reflection
Imports System.Threading

''' <summary>
''' Drives Form1 as a person would: its settings files beside the runner, its menus, buttons and
''' dialogs, and the real timers pumped for as long as the clock needs.
''' </summary>
Public Module Clock
    Public ReadOnly Folder As String = Application.StartupPath

    Public Function SlotFile(slot As Integer) As String
        Return Path.Combine(Folder, "settings", If(slot = 1, "svaret.txt", "svaret" & slot & ".txt"))
    End Function

    Public ReadOnly LookFile As String = Path.Combine(Folder, "settings", "bgp.txt")

    ''' <summary>Empties the six settings files, as a first start finds them.</summary>
    Public Sub Reset()
        For slot = 1 To 5
            File.WriteAllText(SlotFile(slot), "")
        Next
        File.WriteAllText(LookFile, "")
    End Sub

    ''' <summary>Writes a slot file in the nine-line layout that Form1_Load reads.</summary>
    Public Sub WriteSlot(slot As Integer, ParamArray lines As String())
        File.WriteAllLines(SlotFile(slot), lines)
    End Sub

    Public Function ReadSlot(slot As Integer) As String()
        Return File.ReadAllLines(SlotFile(slot))
    End Function

    ''' <summary>The clock's own text for a moment some seconds from now.</summary>
    Public Function SecondsAhead(seconds As Integer) As String
        Return CStr(DateTime.Now.AddSeconds(seconds))
    End Function

    ''' <summary>
    ''' Creates and shows Form1 as Main does. The one-second clock starts at load; starting early in
    ''' a second keeps every tick in the same second fraction, so no second's text is skipped.
    ''' </summary>
    Public Function Start() As Form1
        While DateTime.Now.Millisecond < 100 OrElse DateTime.Now.Millisecond > 400
            Thread.Sleep(10)
        End While
        Dim form As New Form1()
        form.Show()
        Pump(0.2)
        Return form
    End Function

    Public Sub Pump(seconds As Double)
        Dim until = DateTime.Now.AddSeconds(seconds)
        While DateTime.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    Public Sub Finish(form As Form1)
        form.Close()
        form.Dispose()
        Pump(0.1)
    End Sub

    ''' <summary>Calls a control's protected event raiser, as a mouse or key would.</summary>
    Public Sub Raise(target As Object, method As String, e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    ''' <summary>Runs answer on the next modal window that opens over the clock.</summary>
    Public Sub WhenDialog(answer As Action(Of Form))
        Dim poll As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler poll.Tick,
            Sub()
                For Each open As Form In Application.OpenForms
                    If Not TypeOf open Is Form1 AndAlso open.Visible Then
                        poll.Stop()
                        answer(open)
                        Return
                    End If
                Next
            End Sub
        poll.Start()
    End Sub

    Public Sub Answer(button As String)
        WhenDialog(Sub(dialog) Find(Of Button)(dialog, Function(b) b.Text = button).PerformClick())
    End Sub

    ''' <summary>Types a full path into an open-file dialog and opens it; Nothing cancels.</summary>
    Public Sub AnswerFile(chosen As String)
        WhenDialog(
            Sub(dialog)
                If chosen Is Nothing Then
                    Find(Of Button)(dialog, Function(b) b.Text = "Cancel").PerformClick()
                Else
                    Find(Of ComboBox)(dialog, Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = chosen
                    Find(Of Button)(dialog, Function(b) b.Text = "Open").PerformClick()
                End If
            End Sub)
    End Sub

    Public Function Find(Of T As Control)(parent As Control, test As Func(Of T, Boolean)) As T
        For Each child As Control In parent.Controls
            If TypeOf child Is T AndAlso test(DirectCast(child, T)) Then Return DirectCast(child, T)
            Dim inner = Find(Of T)(child, test)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ''' <summary>Runs a program from the runner's folder and returns what it wrote to standard error.</summary>
    Public Function RunApart(program As String, seconds As Integer, ByRef output As String) As String
        Dim info As New ProcessStartInfo("mono", program) With {
            .UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True, .WorkingDirectory = Folder}
        Using child = Process.Start(info)
            Dim errors = child.StandardError.ReadToEndAsync()
            Dim printed = child.StandardOutput.ReadToEndAsync()
            If Not child.WaitForExit(seconds * 1000) Then child.Kill()
            child.WaitForExit()
            output = printed.Result
            Return errors.Result
        End Using
    End Function
End Module

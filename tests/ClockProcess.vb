''' <summary>
''' File > Exit ends the whole process with End, so its test starts this program apart: it opens
''' the clock and chooses Exit. Anything printed afterwards means the process outlived Exit.
''' </summary>
Public Module ClockProcess
    Public Sub Main()
        Dim form = Clock.Start()
        form.MenuItem2.PerformClick()
        Console.Write("still running after Exit")
    End Sub
End Module

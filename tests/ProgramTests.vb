''' <summary>
''' Jobs 1 and 12 on the program itself, started in its own process on an X display of its own and
''' worked with the keyboard and mouse through xdotool.
''' </summary>
Public Class ProgramTests

    Private display As String

    Private Function Run(ByVal program As String, ByVal arguments As String) As Process
        Dim start As New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        ' Both the program and xdotool use the private Xvfb display.
        start.EnvironmentVariables("DISPLAY") = display
        Return Process.Start(start)
    End Function

    Private Function Xdotool(ByVal arguments As String) As String()
        ' timeout ends any xdotool call that hangs for more than 30 seconds. The one-second pause
        ' after each call gives the program time to react.
        Dim xdo As Process = Run("timeout", "30 xdotool " & arguments)
        Dim output As String = xdo.StandardOutput.ReadToEnd()
        xdo.WaitForExit()
        Threading.Thread.Sleep(1000)
        ' One entry per output line, so a search returns one window id per matching window.
        Return output.Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Public Sub TheWindowOpensAndExitAsksAboutUnsavedChangesBeforeTheProgramEnds()
        Dim xvfb As Process = Process.Start(New ProcessStartInfo("Xvfb", "-displayfd 1 -screen 0 1280x1024x24") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' With -displayfd 1, Xvfb writes the number of the display it chose to standard output
        ' once it is ready.
        display = ":" & xvfb.StandardOutput.ReadLine()
        Dim program As Process = Run("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BrameNex.exe") & """")
        Try
            Dim window As String = Xdotool("search --sync --name ""^Obrevel DRALAREN selector$""").Single()
            Xdotool("key Tab Tab Tab Tab Tab ctrl+a")
            Xdotool("type 1800")
            ' These key presses enter 1800 in a field and press a button, which leaves unsaved
            ' changes behind.
            Xdotool("key Tab Tab Tab space")
            Xdotool("mousemove --window " & window & " 20 12 click 1")
            Xdotool("key Up Return")

            Assert.False(program.HasExited)
            ' After Exit the program is still running, and a second window with the same title,
            ' the unsaved-changes question, is open.
            Assert.Equal(2, Xdotool("search --name ""^Obrevel DRALAREN selector$""").Length)
            ' Tab moves the focus from Yes to No, so the program ends without saving and returns
            ' exit code 0.
            Xdotool("key Tab Return")
            Assert.True(program.WaitForExit(10000))
            Assert.Equal(0, program.ExitCode)
        Finally
            ' Neither the program nor Xvfb outlives the test, even when an assertion fails.
            If Not program.HasExited Then program.Kill()
            xvfb.Kill()
            xvfb.WaitForExit()
        End Try
    End Sub
End Class

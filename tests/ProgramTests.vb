''' <summary>
''' Jobs 1 and 12 on the program itself, started in its own process on the tests' display and
''' worked with the keyboard and mouse through xdotool.
''' </summary>
Public Class ProgramTests

    Private Function Xdotool(ByVal arguments As String) As String()
        Dim xdo As Process = Process.Start(New ProcessStartInfo("timeout", "30 xdotool " & arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim output As String = xdo.StandardOutput.ReadToEnd()
        xdo.WaitForExit()
        Threading.Thread.Sleep(1000)
        Return output.Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Public Sub TheWindowOpensAndExitAsksAboutUnsavedChangesBeforeTheProgramEnds()
        Dim program As Process = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BrameNex.exe") & """") With {.UseShellExecute = False})
        Try
            Dim window As String = Xdotool("search --sync --name ""^Obrevel DRALAREN selector$""").First()
            Xdotool("key Tab Tab Tab Tab Tab ctrl+a")
            Xdotool("type 1800")
            Xdotool("key Tab Tab Tab space")
            Xdotool("mousemove --window " & window & " 20 12 click 1")
            Xdotool("key Up Return")

            Assert.False(program.HasExited)
            Assert.Equal(2, Xdotool("search --name ""^Obrevel DRALAREN selector$""").Length)
            Xdotool("key Tab Return")
            Assert.True(program.WaitForExit(10000))
            Assert.Equal(0, program.ExitCode)
        Finally
            If Not program.HasExited Then program.Kill()
        End Try
    End Sub
End Class

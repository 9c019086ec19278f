''' <summary>
''' Runs the ComParam helpers against real processes and files. Two copies of a sleep program are
''' started under a private name, and the test checks that the process calls end the named
''' processes, sparing a given id until it too is ended. The file helpers are checked against a
''' temporary file. Each test's Finally kills any survivors and deletes the copied program.
''' </summary>
Public Class ComParameterTests

    ' A copy of /bin/sleep under a name of its own, so that the process calls find only what the test started.
    Private Const SleepName As String = "cg_test_sleep"

    ''' <summary>
    ''' The copy is made only when it is missing, so a copy left by an earlier run is reused; the
    ''' argument of 60 seconds keeps each process alive well past the waits.
    ''' </summary>
    Private Shared Function StartSleep() As Process
        Dim exe As String = Path.Combine(Path.GetTempPath(), SleepName)
        If Not File.Exists(exe) Then
            File.Copy("/bin/sleep", exe)
        End If
        Return Process.Start(exe, "60")
    End Function

    <Fact>
    Public Sub ProcessCallsEndTheNamedProcessesOnly()
        Dim spared As Process = StartSleep()
        Dim other As Process = StartSleep()
        Try
            ' The pause gives both processes time to show up in the process list before
            ' KillProcessList looks for them.
            Threading.Thread.Sleep(200)
            Assert.Equal(0, ComParam.KillProcessList(SleepName, spared.Id))
            Assert.True(other.WaitForExit(5000))
            Assert.False(spared.HasExited)

            Assert.Equal(0, ComParam.ShowProcessList(SleepName))
            Assert.True(spared.WaitForExit(5000))

            ' Integer.MaxValue serves as an id that no running process is expected to have, so
            ' KillProcess has to report -1.
            Assert.Equal(-1, ComParam.KillProcess(Integer.MaxValue))
        Finally
            For Each p As Process In {spared, other}
                If Not p.HasExited Then p.Kill()
            Next
            File.Delete(Path.Combine(Path.GetTempPath(), SleepName))
        End Try
    End Sub

    <Fact>
    Public Sub FileCalls()
        Dim name As String = Path.GetTempFileName()
        Try
            Assert.Equal("1", ComParam.Chk_File_True(name))
            ' A name that does not exist gives 0, and SaveGraph goes on to write unless the result
            ' is negative.
            Assert.Equal(0, ComParam.SearchSameFileName(name & ".none"))
            Assert.Equal("0", ComParam.Chk_File_True(name & ".none"))
            ' The extension is replaced whatever its case: data.CSV becomes data.png in the same
            ' folder.
            Assert.Equal(Path.Combine(Path.GetTempPath(), "data.png"), ComParam.Change_Name(Path.Combine(Path.GetTempPath(), "data.CSV"), "png"))
        Finally
            File.Delete(name)
        End Try
    End Sub

End Class

''' <summary>Opening the ball selector beside the program.</summary>
Public Class BallSelectorTests
    ''' <summary>The running ball selectors: under Mono, a process whose command line names it.</summary>
    Function BallSelectors() As List(Of Integer)
        ' Lists processes through Linux's /proc/<id>/cmdline. A process that ends between listing
        ' and reading throws IOException, which is skipped.
        Dim ids As New List(Of Integer)
        For Each p In Process.GetProcesses()
            Try
                If File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("ballselector.exe") Then ids.Add(p.Id)
            Catch ex As IOException
            End Try
        Next
        Return ids
    End Function

    <Fact>
    Sub OpenBallSelectorStartsItOrSaysItIsMissing()
        Using w = Open()
            ' Only processes absent from this snapshot count. The list is polled for up to 10
            ' seconds, since the new process starts without the click waiting for it.
            Dim before = BallSelectors()
            w.BallSelector.PerformClick()
            Dim started As New List(Of Integer)
            Dim deadline = DateTime.Now.AddSeconds(10)
            While started.Count = 0 AndAlso DateTime.Now < deadline
                started = BallSelectors().Except(before).ToList()
            End While
            ' The new processes are killed before the assertion, so that a failure doesn't leave
            ' them running.
            For Each id In started
                Process.GetProcessById(id).Kill()
            Next
            Assert.Single(started)
            ' An empty LocalPath folder has no ballselector.exe, which produces the missing
            ' message.
            w.LocalPath = NewFolder()
            w.BallSelector.PerformClick()
            Assert.Equal("Can't File ballselector.exe", w.Status.Text)
        End Using
    End Sub
End Class

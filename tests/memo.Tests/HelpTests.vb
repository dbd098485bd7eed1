Public Class HelpTests
    Inherits FormTest

    <Fact>
    Sub HelpIndexHandsMemoHtmlToTheHelpViewer()
        Dim viewer = IO.Path.Combine(Dir, "viewer.sh")
        Dim seen = IO.Path.Combine(Dir, "seen.txt")
        IO.File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$1"" > '" & seen & "'" & vbLf)
        Process.Start("chmod", "+x " & viewer).WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
        Try
            Open().mnuHelpIndex.PerformClick()
            For i = 1 To 100
                If IO.File.Exists(seen) AndAlso IO.File.ReadAllText(seen) <> "" Then Exit For
                Threading.Thread.Sleep(50)
            Next
        Finally
            Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
        End Try
        Assert.Equal("memo.html", IO.File.ReadAllText(seen).Trim())
        Assert.True(IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "memo.html")))
    End Sub
End Class

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    Inherits FormTest

    <Fact>
    Sub StartShowsFontAndEncodingFromMemoDat()
        ' Bold "True" and italic "True" combine into Bold Or Italic, and "utf-8" checks the UTF-8
        ' item.
        IO.File.WriteAllLines(Dat, {"DejaVu Serif", "14", "True", "True", "utf-8"})
        Dim f = Open()
        Assert.Equal("DejaVu Serif", f.TextBox1.Font.Name)
        Assert.Equal(14.0F, f.TextBox1.Font.Size)
        Assert.Equal(FontStyle.Bold Or FontStyle.Italic, f.TextBox1.Font.Style)
        Assert.True(f.mnuOptionEncodeUnicode.Checked)
        Assert.False(f.mnuOptionEncodeSJIS.Checked)
        Assert.Equal("memo : 新規文書", f.Text)
        ' "Unicode", as earlier versions wrote it, is taken as the menu's UTF-8.
        f.Close()
        IO.File.WriteAllLines(Dat, {"DejaVu Serif", "14", "True", "True", "Unicode"})
        f = Open()
        Assert.True(f.mnuOptionEncodeUnicode.Checked)
        ' Form1's dat holds memo.dat's lines, and its fifth now reads "utf-8".
        Assert.Equal("utf-8", f.dat(4))
    End Sub

    <Fact>
    Sub StartWarnsAndClosesWhenMemoDatCannotBeCreated()
        ' A folder in memo.dat's place, which FileStream cannot open as a file.
        IO.Directory.CreateDirectory(Dat)
        Try
            Dim caption = ""
            ' Watch comes before Show and Answer after Watch, since Watch empties the queue and
            ' the warning appears inside Show; Open would start watching only afterwards.
            Watch()
            Answer(Sub(d)
                       caption = d.Text
                       d.DialogResult = DialogResult.OK
                   End Sub)
            ' Mono hands an exception thrown in Form1_Load to Application.ThreadException.
            Dim thrown As Exception = Nothing
            ' Nothing may reach ThreadException: the load must catch the failure itself, show the
            ' warning and dispose the form.
            Dim record As Threading.ThreadExceptionEventHandler = Sub(s, e) thrown = e.Exception
            AddHandler Application.ThreadException, record
            Dim f = memo.My.MyProject.Forms.Form1
            f.Show()
            RemoveHandler Application.ThreadException, record
            Assert.Equal("注意", caption)
            Assert.Null(thrown)
            Assert.True(f.IsDisposed)
        Finally
            ' Removing the folder lets Dispose and later tests write memo.dat.
            IO.Directory.Delete(Dat)
        End Try
    End Sub

    <Fact>
    Sub StartOpensTheFileOnTheCommandLine()
        Dim path = SjisFile("日本語.txt", "こんにちは")
        Dim app = memo.My.MyProject.Application
        ' The non-public InternalCommandLine is set by reflection so that Form1 finds the path
        ' among the application's command-line arguments.
        Dim args = GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        args.SetValue(app, New ObjectModel.ReadOnlyCollection(Of String)({path}))
        Try
            Dim f = Open()
            Assert.Equal("こんにちは", f.TextBox1.Text)
            Assert.Equal("memo : 日本語.txt", f.Text)
        Finally
            ' Emptied again so later tests start with no file.
            args.SetValue(app, New ObjectModel.ReadOnlyCollection(Of String)({}))
        End Try
    End Sub

    <Fact>
    Sub AboutShowsTitleAndVersionAndClosesOnOK()
        Dim f = Open()
        Dim about As memo.About = Nothing
        ' The answer presses OK itself and keeps the dialog so its labels can be read after it
        ' closes.
        Answer(Sub(d)
                   about = CType(d, memo.About)
                   about.OK_Button.PerformClick()
               End Sub)
        f.mnuHelpAbout.PerformClick()
        Assert.Equal(My.Application.Info.Title, about.LabelTitle.Text)
        Assert.Equal("バージョン " & My.Application.Info.Version.ToString, about.LabelVersion.Text)
        Assert.Equal(DialogResult.OK, about.DialogResult)
    End Sub

    <Fact>
    Sub HelpIndexHandsMemoHtmlToTheHelpViewer()
        Dim viewer = IO.Path.Combine(Dir, "viewer.sh")
        Dim seen = IO.Path.Combine(Dir, "seen.txt")
        ' The viewer is a shell script writing its first argument to seen.txt.
        IO.File.WriteAllText(viewer, "#!/bin/sh" & vbLf & "echo ""$1"" > '" & seen & "'" & vbLf)
        Process.Start("chmod", "+x " & viewer).WaitForExit()
        ' MONO_HELP_VIEWER points the help call at the script.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", viewer)
        Try
            Open().mnuHelpIndex.PerformClick()
            ' The viewer runs as its own process, so the test polls up to 100 times 50 ms, five
            ' seconds.
            For i = 1 To 100
                If IO.File.Exists(seen) AndAlso IO.File.ReadAllText(seen) <> "" Then Exit For
                Threading.Thread.Sleep(50)
            Next
        Finally
            Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
        End Try
        ' The viewer gets the bare name memo.html, which must lie beside the program.
        Assert.Equal("memo.html", IO.File.ReadAllText(seen).Trim())
        Assert.True(IO.File.Exists(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "memo.html")))
    End Sub
End Class

Public Class PrintTests
    Inherits FormTest

    <Fact>
    Sub PreviewShowsPrintDocument1WithAllPagesEachTime()
        Dim f = Open()
        f.TextBox1.Text = String.Join(vbCrLf, Enumerable.Range(1, 200))
        Dim jobs As New List(Of Integer)
        AddHandler f.PrintDocument1.BeginPrint, Sub() jobs.Add(0)
        AddHandler f.PrintDocument1.PrintPage, Sub() jobs(jobs.Count - 1) += 1
        Answer(Press(DialogResult.Cancel), Press(DialogResult.Cancel))
        f.mnuFilePreview.PerformClick()
        f.mnuFilePreview.PerformClick()
        Assert.Same(f.PrintDocument1, f.PrintPreviewDialog1.Document)
        Assert.True(jobs(0) > 1)
        Assert.All(jobs, Sub(pages) Assert.Equal(jobs(0), pages))
    End Sub

    <Fact>
    Sub PrintGivesEveryPageTheFilesPathAndItsNumberFromPageOneEachTime()
        Dim path = SjisFile("long.txt", String.Join(vbCrLf, Enumerable.Range(1, 200)))
        Dim pdfs = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim f = Open()
        ' Mono's printing drops text lower than about 8.4 inches on the page; a bottom margin of
        ' 110 mm keeps the footer above that.
        Answer(Pick(path), Sub(d)
                               d.Controls.Find("textbox_bottom", True)(0).Text = "110"
                               Accept(d)
                           End Sub, Press(DialogResult.Cancel))
        f.mnuFileOpen.PerformClick()
        f.mnuFilePageSetup.PerformClick()
        Assert.Same(f.PrintDocument1, f.PageSetupDialog1.Document)
        Assert.Equal(433, f.PrintDocument1.DefaultPageSettings.Margins.Bottom)
        ' A print preview first: printing afterwards still sends every page to the printer.
        f.mnuFilePreview.PerformClick()
        For Each item In {f.mnuFilePrint, CType(f.tbFilePrint, ToolStripItem)}
            Dim before = If(IO.Directory.Exists(pdfs), IO.Directory.GetFiles(pdfs), {})
            Answer(AddressOf Accept)
            If item Is f.mnuFilePrint Then item.PerformClick() Else Click(item)
            ' cups-pdf writes the file a while after the job is sent; it is whole once it ends in %%EOF.
            Dim pdf As String = Nothing
            For i = 1 To 300
                If IO.Directory.Exists(pdfs) Then pdf = IO.Directory.GetFiles(pdfs).Except(before).FirstOrDefault()
                If pdf IsNot Nothing AndAlso IO.File.ReadAllText(pdf).TrimEnd().EndsWith("%%EOF") Then Exit For
                Threading.Thread.Sleep(100)
            Next
            ' The PDF's font draws "ff" (as in the folder's random name) as a ligature that pdftotext gives as \001.
            Dim pages = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd().Replace(ChrW(1), "ff")
            Dim footers = Regex.Matches(pages, "PAGE: (\d+)").Cast(Of Match).Select(Function(m) CInt(m.Groups(1).Value)).ToList()
            Assert.True(footers.Count > 1)
            Assert.Equal(Enumerable.Range(1, footers.Count), footers)
            Assert.Equal(footers.Count, Regex.Matches(pages, Regex.Escape(path)).Count)
            Assert.Matches("^\s*" & Regex.Escape(path) & "\s+1\s+2\s", pages)
        Next
    End Sub
End Class

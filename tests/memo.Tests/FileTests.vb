''' <summary>
''' Checks Form1's File commands and drag and drop on files written in Shift-JIS in the test's
''' folder. File dialogs are answered by Pick and questions by Press, queued before the command that
''' shows them, and the title gives the file name, with an asterisk once the text changes.
''' </summary>
Public Class FileTests
    Inherits FormTest

    <Fact>
    Sub NewAsksAboutUnsavedTextAndClearsOnlyAfterYes()
        Dim f = Open()
        f.TextBox1.Text = "abc"
        ' No keeps the unsaved text; Yes through the toolbar clears it and restores the title of a
        ' new document.
        Answer(Press(DialogResult.No))
        f.mnuFileNew.PerformClick()
        Assert.Equal("abc", f.TextBox1.Text)
        Answer(Press(DialogResult.Yes))
        Click(f.tbFileNew)
        Assert.Equal("", f.TextBox1.Text)
        Assert.Equal("memo : 新規文書", f.Text)
    End Sub

    <Fact>
    Sub OpenReadsTheChosenFileInTheChosenEncoding()
        Dim path = SjisFile("sjis.txt", "シフトJIS")
        Dim f = Open()
        ' With memo.dat deleted, the default encoding must read the Shift-JIS file.
        Answer(Pick(path))
        f.mnuFileOpen.PerformClick()
        Assert.Equal("シフトJIS", f.TextBox1.Text)
        Assert.Equal("memo : sjis.txt", f.Text)
    End Sub

    <Fact>
    Sub SaveSendsANewDocumentToSaveAsAndThenOverwritesItsFile()
        Dim path = IO.Path.Combine(Dir, "new.txt")
        Dim f = Open()
        f.TextBox1.Text = "一"
        Answer(Pick(path))
        ' A new document's Save shows the save dialog, answered once; the second Save must
        ' overwrite the file with no dialog.
        f.mnuFileSave.PerformClick()
        Assert.Equal("一", IO.File.ReadAllText(path, SJIS))
        f.TextBox1.Text = "二"
        Click(f.tbFileSave)
        Assert.Equal("二", IO.File.ReadAllText(path, SJIS))
        Assert.Equal("memo : new.txt", f.Text)
    End Sub

    <Fact>
    Sub SaveAsSuggestsATimestampNameAndOverwritesOnlyAfterYes()
        Dim path = SjisFile("old.txt", "old")
        Dim f = Open()
        f.TextBox1.Text = "new"
        Dim suggested = ""
        ' Records the name the dialog proposes, then picks the existing file; No refuses the
        ' overwrite question.
        Answer(Sub(d)
                   suggested = NameBox(d).Text
                   Pick(path)(d)
               End Sub, Press(DialogResult.No))
        f.mnuFileSaveAs.PerformClick()
        ' The suggestion is memo-, eight digits, a dash, six digits and .txt.
        Assert.Matches("^memo-\d{8}-\d{6}\.txt$", suggested)
        Assert.Equal("old", IO.File.ReadAllText(path))
        ' After the refused overwrite the document is still unsaved, so Save asks for a name again.
        Answer(Pick(path), Press(DialogResult.Yes))
        f.mnuFileSave.PerformClick()
        Assert.Equal("new", IO.File.ReadAllText(path))
        Assert.Equal("memo : old.txt", f.Text)
    End Sub

    <Fact>
    Sub FirstEditMarksTheTitleOnceAndClosingWithUnsavedTextAsks()
        Dim f = Open()
        f.TextBox1.Text = "a"
        ' Two edits, one asterisk.
        f.TextBox1.Text = "ab"
        Assert.Equal("memo : 新規文書*", f.Text)
        Answer(Press(DialogResult.No))
        f.mnuFileExit.PerformClick()
        ' No to the question on exit keeps the form open.
        Assert.True(f.Visible)
    End Sub

    <Fact>
    Sub DropLoadsOnlyTheFirstFileAndRefusesOtherData()
        Dim first = SjisFile("first.txt", "一番")
        Dim f = Open()
        Dim text As New DragEventArgs(New DataObject("text"), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        Raise(f, "OnDragEnter", text)
        ' Plain text is refused with None; two files are accepted, and the drop loads only the
        ' first.
        Assert.Equal(DragDropEffects.None, text.Effect)
        Dim files As New DragEventArgs(New DataObject(DataFormats.FileDrop, {first, SjisFile("second.txt", "二番")}), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        Raise(f, "OnDragEnter", files)
        Assert.Equal(DragDropEffects.All, files.Effect)
        f.TextBox1.Text = "未保存"
        Answer(Press(DialogResult.No))
        Raise(f, "OnDragDrop", files)
        Assert.Equal("未保存", f.TextBox1.Text)
        Answer(Press(DialogResult.Yes))
        Raise(f, "OnDragDrop", files)
        Assert.Equal("一番", f.TextBox1.Text)
        Assert.Equal("memo : first.txt", f.Text)
    End Sub
End Class

''' <summary>
''' Checks Form1's Edit commands through menu items, toolbar clicks and the find and replace
''' dialogs, reading back text, selection and enabled states. Answers for a command's modal dialogs
''' are queued before the command runs, since it returns only once they close; the modeless find
''' dialog is driven directly.
''' </summary>
Public Class EditTests
    Inherits FormTest

    ' Opens the Edit menu with the mouse, which refreshes its items' enabled states.
    Private Shared Sub OpenEditMenu(f As memo.Form1)
        Raise(f.mnuEdit, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    <Fact>
    Sub EditCommandsWorkFromMenuAndToolbarAndMenuStatesFollowSelectionClipboardAndUndo()
        ' An empty clipboard keeps Paste disabled below; text left there before the test would
        ' enable it.
        Clipboard.Clear()
        Dim f = Open()
        f.TextBox1.Text = "abc"
        f.TextBox1.Select(3, 0)
        OpenEditMenu(f)
        Assert.False(f.mnuEditUndo.Enabled)
        Assert.False(f.mnuEditCut.Enabled)
        Assert.False(f.mnuEditCopy.Enabled)
        Assert.False(f.mnuEditPaste.Enabled)
        ' With an empty clipboard and no selection, neither Paste nor Cut may change the text.
        Click(f.tbEditPaste)
        Click(f.tbEditCut)
        Assert.Equal("abc", f.TextBox1.Text)

        f.mnuEditSelectAll.PerformClick()
        Assert.Equal(3, f.TextBox1.SelectionLength)
        Click(f.tbEditCopy)
        Assert.Equal("abc", Clipboard.GetText())
        f.TextBox1.Select(0, 1)
        OpenEditMenu(f)
        Assert.True(f.mnuEditCut.Enabled)
        Assert.True(f.mnuEditCopy.Enabled)
        Assert.True(f.mnuEditPaste.Enabled)
        ' Cut takes "a" from "abc", leaving "bc"; pasting at the end, position 2, gives "bca".
        Click(f.tbEditCut)
        f.TextBox1.Select(2, 0)
        Click(f.tbEditPaste)
        Assert.Equal("bca", f.TextBox1.Text)
        f.TextBox1.Select(0, 1)
        ' Copy puts "b" on the clipboard, Cut removes it leaving "ca", and pasting at position 2
        ' gives "cab".
        f.mnuEditCopy.PerformClick()
        f.mnuEditCut.PerformClick()
        f.TextBox1.Select(2, 0)
        f.mnuEditPaste.PerformClick()
        Assert.Equal("cab", f.TextBox1.Text)
        OpenEditMenu(f)
        Assert.True(f.mnuEditUndo.Enabled)
        ' Undo takes back only the last paste, "cab" to "ca".
        f.mnuEditUndo.PerformClick()
        Assert.Equal("ca", f.TextBox1.Text)
    End Sub

    <Fact>
    Sub FindSelectsNextAndPreviousMatchAndOpensAgainAfterClosing()
        Dim f = Open()
        f.TextBox1.Text = "abc xyz abc xyz"
        f.mnuEditFind.PerformClick()
        Dim find = Application.OpenForms.OfType(Of memo.FindDialog).Single()
        Assert.False(f.mnuEditFind.Enabled)
        Assert.False(f.tbEditFind.Enabled)
        ' Nothing has been typed in the dialog yet, so both searches must leave this selection.
        f.TextBox1.Select(1, 2)
        find.FindNext_Button.PerformClick()
        find.FindPrev_Button.PerformClick()
        Assert.Equal(1, f.TextBox1.SelectionStart)
        Assert.Equal(2, f.TextBox1.SelectionLength)

        find.TextBox1.Text = "xyz"
        f.TextBox1.Select(0, 0)
        ' Form1 now searches for "xyz", found at 4 and 12: from the caret at 0, Next finds 4 then
        ' 12, and Prev returns to 4.
        find.FindNext_Button.PerformClick()
        Assert.Equal(4, f.TextBox1.SelectionStart)
        find.FindNext_Button.PerformClick()
        Assert.Equal(12, f.TextBox1.SelectionStart)
        find.FindPrev_Button.PerformClick()
        Assert.Equal(4, f.TextBox1.SelectionStart)
        Assert.Equal(3, f.TextBox1.SelectionLength)

        find.Close_Button.PerformClick()
        Assert.True(f.mnuEditFind.Enabled)
        Assert.True(f.tbEditFind.Enabled)
        ' The reopened dialog shows the word Form1 kept, and Single proves the closed one is gone.
        Click(f.tbEditFind)
        Assert.Equal("xyz", Application.OpenForms.OfType(Of memo.FindDialog).Single().TextBox1.Text)
    End Sub

    <Fact>
    Sub ReplaceChangesEveryMatchAfterTheQuestionAndNothingForAnEmptyWord()
        Dim f = Open()
        f.TextBox1.Text = "a-b-a"
        Dim fill = Function(find As String) As Action(Of Form)
                       Return Sub(d)
                                  Dim r = CType(d, memo.ReplaceDialog)
                                  r.TextBox1.Text = find
                                  r.TextBox2.Text = "x"
                                  r.OK_Button.PerformClick()
                              End Sub
                   End Function
        ' The dialog replaces "a" with "x", then Yes answers the question, giving "x-b-x".
        Answer(fill("a"), Press(DialogResult.Yes))
        f.mnuEditReplace.PerformClick()
        Assert.Equal("x-b-x", f.TextBox1.Text)
        ' An empty word brings no question, so only one answer is queued.
        Answer(fill(""))
        f.mnuEditReplace.PerformClick()
        Assert.Equal("x-b-x", f.TextBox1.Text)
    End Sub

    <Fact>
    Sub ClickOnAToolbarSeparatorDoesNothing()
        Dim f = Open()
        ' A separator raises ItemClicked too; the unchanged title shows no command ran.
        Click(f.toolStripSeparator)
        Assert.Equal("memo : 新規文書", f.Text)
    End Sub
End Class

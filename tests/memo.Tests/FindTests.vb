Public Class FindTests
    Inherits FormTest

    <Fact>
    Sub FindSelectsNextAndPreviousMatchAndOpensAgainAfterClosing()
        Dim f = Open()
        f.TextBox1.Text = "abc xyz abc xyz"
        f.mnuEditFind.PerformClick()
        Dim find = Application.OpenForms.OfType(Of memo.FindDialog).Single()
        Assert.False(f.mnuEditFind.Enabled)
        Assert.False(f.tbEditFind.Enabled)
        find.TextBox1.Text = "xyz"
        f.TextBox1.Select(0, 0)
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
        Click(f.tbEditFind)
        Assert.Equal("xyz", Application.OpenForms.OfType(Of memo.FindDialog).Single().TextBox1.Text)
    End Sub

    <Fact>
    Sub FindButtonsDoNothingWithEmptyWord()
        Dim f = Open()
        f.TextBox1.Text = "abc xyz"
        f.TextBox1.Select(1, 2)
        f.mnuEditFind.PerformClick()
        Dim find = Application.OpenForms.OfType(Of memo.FindDialog).Single()
        find.FindNext_Button.PerformClick()
        find.FindPrev_Button.PerformClick()
        Assert.Equal(1, f.TextBox1.SelectionStart)
        Assert.Equal(2, f.TextBox1.SelectionLength)
    End Sub
End Class

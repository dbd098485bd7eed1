<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    Inherits FormTest

    <Fact>
    Sub StartShowsFontAndEncodingFromMemoDat()
        IO.File.WriteAllLines(Dat, {"DejaVu Serif", "14", "True", "True", "Unicode"})
        Dim f = Open()
        Assert.Equal("DejaVu Serif", f.TextBox1.Font.Name)
        Assert.Equal(14.0F, f.TextBox1.Font.Size)
        Assert.Equal(FontStyle.Bold Or FontStyle.Italic, f.TextBox1.Font.Style)
        Assert.True(f.mnuOptionEncodeUnicode.Checked)
        Assert.False(f.mnuOptionEncodeSJIS.Checked)
        Assert.Equal("memo : 新規文書", f.Text)
    End Sub

    <Fact>
    Sub EditMenuOpenedWithEmptyClipboardDisablesPaste()
        Dim f = Open()
        Clipboard.Clear()
        f.TextBox1.Text = "abc"
        f.TextBox1.Select(0, 2)
        Raise(f.mnuEdit, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.False(f.mnuEditPaste.Enabled)
        Assert.True(f.mnuEditCopy.Enabled)
    End Sub

    <Fact>
    Sub AboutShowsTitleAndVersionAndClosesOnOK()
        Dim f = Open()
        Dim about As memo.About = Nothing
        Answer(Sub(d)
                   about = CType(d, memo.About)
                   about.OK_Button.PerformClick()
               End Sub)
        f.mnuHelpAbout.PerformClick()
        Assert.Equal(My.Application.Info.Title, about.LabelTitle.Text)
        Assert.Equal("バージョン " & My.Application.Info.Version.ToString, about.LabelVersion.Text)
        Assert.Equal(DialogResult.OK, about.DialogResult)
    End Sub
End Class

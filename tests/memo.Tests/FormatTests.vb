''' <summary>
''' Checks the font and encoding options: each is applied at once and written to memo.dat as five
''' lines, family, size, bold, italic and encoding name, which the next Form1 reads on start.
''' </summary>
Public Class FormatTests
    Inherits FormTest

    ' Chooses family, style (Regular, Bold, Italic, Bold Italic) and size in the font dialog and
    ' presses OK.
    Private Shared Function Choose(family As String, style As String, size As String) As Action(Of Form)
        Return Sub(d)
                   Dim lists = d.Controls.OfType(Of ListBox).ToList()
                   ' The font dialog's list boxes come in Controls as size, style, family, so the
                   ' indexes run backwards.
                   lists(2).SelectedItem = family
                   lists(1).SelectedItem = style
                   lists(0).SelectedItem = size
                   Accept(d)
               End Sub
    End Function

    <Fact>
    Sub FontIsAppliedWrittenToMemoDatAndReadBackByANewForm1()
        Dim f = Open()
        Answer(Choose("DejaVu Serif", "Italic", "14"))
        f.mnuOptionFont.PerformClick()
        Assert.Equal(FontStyle.Italic, f.TextBox1.Font.Style)
        ' Italic gives bold "False" and italic "True"; Bold below gives the reverse.
        Assert.Equal({"DejaVu Serif", "14", "False", "True", "shift-jis"}, IO.File.ReadAllLines(Dat))
        Answer(Choose("DejaVu Sans", "Bold", "12"))
        f.mnuOptionFont.PerformClick()
        Assert.Equal({"DejaVu Sans", "12", "True", "False", "shift-jis"}, IO.File.ReadAllLines(Dat))
        ' Cancel must leave memo.dat as the Bold choice wrote it, which the new form shows.
        Answer(Press(DialogResult.Cancel))
        f.mnuOptionFont.PerformClick()
        f.Close()
        ' Close disposed the default instance, so Open builds a new Form1 that loads memo.dat.
        Dim again = Open()
        Assert.NotSame(f, again)
        Assert.Equal("DejaVu Sans", again.TextBox1.Font.Name)
        Assert.Equal(12.0F, again.TextBox1.Font.Size)
        Assert.Equal(FontStyle.Bold, again.TextBox1.Font.Style)
    End Sub

    <Fact>
    Sub EncodingMenusSetTheirCheckMarksAndMemoDatAndFilesReadBackAsSaved()
        Dim path = IO.Path.Combine(Dir, "text.txt")
        Dim f = Open()
        f.mnuOptionEncodeUnicode.PerformClick()
        Assert.True(f.mnuOptionEncodeUnicode.Checked)
        Assert.False(f.mnuOptionEncodeSJIS.Checked)
        Assert.Equal("utf-8", IO.File.ReadAllLines(Dat)(4))
        f.TextBox1.Text = "文字"
        ' One answer for Save As and one for the Open below; the saved bytes start with the UTF-8
        ' byte order mark.
        Answer(Pick(path), Pick(path))
        f.mnuFileSaveAs.PerformClick()
        Assert.Equal(Text.Encoding.UTF8.GetPreamble().Concat(Text.Encoding.UTF8.GetBytes("文字")), IO.File.ReadAllBytes(path))
        ' A UTF-8 file without a byte order mark, as File.WriteAllText writes it, reads the same.
        IO.File.WriteAllText(path, "文字コード")
        f.mnuFileOpen.PerformClick()
        Assert.Equal("文字コード", f.TextBox1.Text)

        f.mnuOptionEncodeSJIS.PerformClick()
        Assert.True(f.mnuOptionEncodeSJIS.Checked)
        Assert.False(f.mnuOptionEncodeUnicode.Checked)
        Assert.Equal("shift-jis", IO.File.ReadAllLines(Dat)(4))
        ' Save overwrites the same file without a dialog, now in Shift-JIS.
        f.mnuFileSave.PerformClick()
        Assert.Equal(SJIS.GetBytes("文字コード"), IO.File.ReadAllBytes(path))
        Answer(Pick(path))
        Click(f.tbFileOpen)
        Assert.Equal("文字コード", f.TextBox1.Text)
    End Sub
End Class

' A single-window plain-text editor: menu and toolbar handlers forward to shared routines for
' file, edit, font and encoding, printing, find/replace and help. The document's state lives in
' fields. currentFileName holds the full path, FileName holds just the name and is compared with
' the newFileName placeholder to tell an unsaved document, and textIsDirty is set on the first
' edit and cleared by each load or save. New, Open, drag-drop and closing all ask before dropping
' dirty text. Font and encoding settings sit in dat, are read from memo.dat at load and are
' rewritten whenever they change. dat(4) names the encoding used for every document read and
' write.
Option Strict On
Option Explicit On

Imports System.Drawing.Printing
Imports System.IO
Imports System.Text

Public Class Form1

    ''' <summary>
    ''' Description and pattern pairs separated by "|"; the same filter is assigned to both the open
    ''' and save dialogs just before each is shown.
    ''' </summary>
    Dim fileFilter As String = "テキスト文書|*.txt|すべてのファイル|*.*"

    ''' <summary>
    ''' Full path used for saving and as the printed page header; holds the newFileName placeholder
    ''' while the document has never been saved.
    ''' </summary>
    Dim currentFileName As String
    Dim title As String = "memo"
    ''' <summary>
    ''' Name part only; while it equals newFileName, FileSave treats the document as unsaved and
    ''' routes to FileSaveAs.
    ''' </summary>
    Dim FileName As String = "新規文書"
    ''' <summary>
    ''' Placeholder name for an unsaved document; it is never reassigned, so equality with it is a
    ''' reliable "not yet saved" test.
    ''' </summary>
    Dim newFileName As String = "新規文書"
    ''' <summary>
    ''' True after the first TextChanged since the last load, save or new; it also decides whether
    ''' the "*" title suffix has already been added.
    ''' </summary>
    Dim textIsDirty As Boolean

    ' --- For printing
    Dim headerFont As New Font("MS UI Gothic", 8)
    ''' <summary>
    ''' 1-based page number for the footer; PrintPage increments it per page and resets it to 1
    ''' after the last page.
    ''' </summary>
    Dim currentPageNumber As Integer = 1

    '--- For find/replace
    Public StrFind As String = ""
    ''' <summary>
    ''' Last replacement text, kept with the public StrFind so the replace dialog reopens with the
    ''' previous pair.
    ''' </summary>
    Dim strReplace As String = ""

    'DATファイルのフォント情報を格納する
    Public datPath As String = My.Application.Info.DirectoryPath & "\" & "memo.dat"
    ''' <summary>
    ''' Slots 0 to 4 hold font name, size, bold flag, italic flag and encoding name as text; only
    ''' those five are read from or written to memo.dat.
    ''' </summary>
    Public dat(10) As String

    ''' <summary>
    ''' Relative name handed to Help.ShowHelp; it is resolved against the current directory, not the
    ''' application folder.
    ''' </summary>
    Dim helpFileName As String = "memo.html"

#Region "フォーム"

    ' フォーム:ロード
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '--- フォームの初期化
        Me.Width = 464
        Me.Height = 452
        Me.MinimumSize = New Size(464, 452)
        textIsDirty = False
        Me.Text = title & " : " & newFileName
        ' The placeholder is also the print header until a file is opened or saved.
        currentFileName = newFileName

        '--- フォント情報の初期化
        dat(0) = "MS UI Gothic"
        ' Defaults stay in effect for any slot that memo.dat does not supply, for example all five
        ' when the file was just created empty.
        dat(1) = "9"
        dat(2) = "False"
        dat(3) = "False"
        dat(4) = "shift-jis"

        ' datファイルが存在しなければ作成
        Try
            ' OpenOrCreate makes sure the file exists so the StreamReader below cannot fail on a
            ' missing file; a new file is empty and the defaults remain.
            Dim fs As New System.IO.FileStream(datPath, IO.FileMode.OpenOrCreate)
            fs.Close()
        Catch ex As Exception
            MessageBox.Show("DATAファイルが作成できません。", "注意", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Returning is needed so the reading code below does not run against a file that could
            ' not be created.
            Me.Close()
            Return
        End Try

        ' datファイルからフォント情報読み込み
        Using sr As New System.IO.StreamReader(datPath, System.Text.Encoding.GetEncoding("shift-jis"))
            ' i counts stored lines; the loop ends at end of file or after five lines. A
            ' three-line file fills dat(0) to dat(2) and leaves the default bold flag and
            ' encoding.
            Dim i As Integer = 0
            Do
                ' 1行読み込む
                Dim line As String = sr.ReadLine()
                If line IsNot Nothing Then
                    dat(i) = line
                    i = i + 1
                End If
            Loop Until sr.Peek() = -1 Or i = 5
        End Using

        ' フォント情報をコントロールに反映
        If dat(2) = "False" AndAlso dat(3) = "False" Then
            ' The four blocks cover every True/False pair; any other text in dat(2) or dat(3)
            ' matches none and leaves the designer font. dat(1) must parse as a number.
            TextBox1.Font = New Font(dat(0), Single.Parse(dat(1)), FontStyle.Regular)
        End If
        If dat(2) = "False" AndAlso dat(3) = "True" Then
            TextBox1.Font = New Font(dat(0), Single.Parse(dat(1)), FontStyle.Italic)
        End If
        If dat(2) = "True" AndAlso dat(3) = "False" Then
            TextBox1.Font = New Font(dat(0), Single.Parse(dat(1)), FontStyle.Bold)
        End If
        If dat(2) = "True" AndAlso dat(3) = "True" Then
            TextBox1.Font = New Font(dat(0), Single.Parse(dat(1)), FontStyle.Bold Or FontStyle.Italic)
        End If

        ' 文字コード情報をコントロールに反映
        If dat(4) = "shift-jis" Then
            ' A dat(4) value other than the two handled here matches neither block, so the menu
            ' checks keep their designer state while that value is still used for reading.
            mnuOptionEncodeSJIS.Checked = True
            mnuOptionEncodeUnicode.Checked = False
        End If
        If dat(4) = "utf-8" OrElse dat(4) = "Unicode" Then
            ' "Unicode", written by earlier versions, names UTF-16 in Encoding.GetEncoding.
            dat(4) = "utf-8"
            mnuOptionEncodeSJIS.Checked = False
            mnuOptionEncodeUnicode.Checked = True
        End If

        ' コマンドラインの最初の引数にファイル名があればそれを読み込む
        Dim cmdPath As String
        Try
            ' Indexing the empty argument collection throws when no file was passed, which the
            ' Catch turns into an empty path.
            cmdPath = My.Application.CommandLineArgs(0)
        Catch ex As Exception
            cmdPath = ""
        End Try
        If cmdPath <> "" Then
            ' Loads with the configured encoding, following the same steps as FileOpen and the
            ' drag-drop handler.
            Using sr As New StreamReader(cmdPath, System.Text.Encoding.GetEncoding(dat(4)))
                TextBox1.Text = sr.ReadToEnd()
                ' Setting Text raises TextChanged, which marks the text dirty and appends "*", so
                ' the flag and the title are reset after the assignment.
                textIsDirty = False
                currentFileName = cmdPath
                Me.Text = title & " : " & My.Computer.FileSystem.GetFileInfo(cmdPath).Name
                FileName = My.Computer.FileSystem.GetFileInfo(cmdPath).Name
                ' Presetting both dialogs with the file's name and folder makes the next Open or
                ' Save As start there.
                OpenFileDialog1.FileName = FileName
                OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.GetFileInfo(cmdPath).DirectoryName
                SaveFileDialog1.FileName = FileName
                SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.GetFileInfo(cmdPath).DirectoryName
            End Using
        End If

    End Sub

#End Region

#Region "メニューイベント"

    ' [ファイル]-[終了]
    Private Sub mnuFileExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
        ' Closing goes through Form1_FormClosing, which asks before discarding unsaved text.
        Me.Close()
    End Sub

    ' [編集]-[元に戻す]
    Private Sub mnuEditUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditUndo.Click
        EditUndo()
    End Sub

    ' [編集]-[切り取り]
    Private Sub mnuEditCut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditCut.Click
        EditCut()
    End Sub

    ' [編集]-[コピー]
    Private Sub mnuEditCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditCopy.Click
        EditCopy()
    End Sub

    ' [編集]-[貼り付け]
    Private Sub mnuEditPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditPaste.Click
        EditPaste()
    End Sub

    ' [編集]-[全て選択]
    Private Sub mnuEditSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditSelectAll.Click
        EditSelectAll()
    End Sub

    ' [編集]
    Private Sub mnuEdit_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mnuEdit.MouseDown
        ' [元に戻す] が処理可能な場合
        If TextBox1.CanUndo Then
            ' Enabled states are recalculated only when the Edit menu is pressed; the toolbar
            ' buttons are not updated here.
            mnuEditUndo.Enabled = True
        Else
            mnuEditUndo.Enabled = False
        End If

        ' 選択された文字列が存在する場合
        If TextBox1.SelectionLength > 0 Then
            ' [切り取り]、[コピー]を可能にする
            mnuEditCopy.Enabled = True
            mnuEditCut.Enabled = True
        Else
            ' [切り取り]、[コピー] を不可にする
            mnuEditCopy.Enabled = False
            mnuEditCut.Enabled = False
        End If

        ' クリップボードにテキストが存在する場合
        If My.Computer.Clipboard.GetDataObject().GetDataPresent(DataFormats.Text) Then
            ' [貼り付け] を可能にする
            mnuEditPaste.Enabled = True
        Else
            ' [貼り付け] を不可にする
            mnuEditPaste.Enabled = False
        End If
    End Sub

    ' [書式]-[フォント]
    Private Sub mnuOptionFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionFont.Click
        OptionFont()
    End Sub

    ' [文字コード]-[SJIS]
    Private Sub mnuOptionEncodeSJIS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionEncodeSJIS.Click
        OptionEncodeSJIS()
    End Sub

    ' [文字コード]-[Unicode(utf-8)]
    Private Sub mnuOptionEncodeUnicode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionEncodeUnicode.Click
        OptionEncodeUnicode()
    End Sub

#End Region

#Region "メニューイベントルーチン"

    ''' <summary>
    ''' The File menu handlers forward to the same routines that the toolbar handler calls.
    ''' </summary>
    Private Sub mnuFileNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileNew.Click
        FileNew()
    End Sub


    Private Sub mnuFileOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileOpen.Click
        FileOpen()
    End Sub


    Private Sub mnuFileSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSave.Click
        FileSave()
    End Sub


    Private Sub mnuFileSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSaveAs.Click
        FileSaveAs()
    End Sub


    Private Sub mnuFilePageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFilePageSetup.Click
        PrintPageSetup()
    End Sub

    Private Sub mnuFilePreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFilePreview.Click
        PrintPreview()
    End Sub

    Private Sub mnuFilePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFilePrint.Click
        PrintPrint()
    End Sub


    Private Sub mnuEditFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditFind.Click
        EditFind()
    End Sub

    Private Sub mnuEditReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditReplace.Click
        EditReplace()
    End Sub

    Private Sub mnuHelpIndex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpIndex.Click
        HelpIndex()
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        HelpAbout()
    End Sub

#End Region

#Region "処理ルーチン"

#Region "編集メニュー"

    ' 編集メニュー:元に戻す
    Private Sub EditUndo()
        TextBox1.Undo()
    End Sub

    ' 編集メニュー:切り取り
    Private Sub EditCut()
        ' Cutting or copying with an empty selection would do nothing useful, so both routines
        ' require selected text first.
        If Not TextBox1.SelectedText = "" Then
            TextBox1.Cut()
        End If
    End Sub

    ' 編集メニュー:コピー
    Private Sub EditCopy()
        If Not TextBox1.SelectedText = "" Then
            TextBox1.Copy()
        End If
    End Sub

    ' 編集メニュー:貼り付け
    Private Sub EditPaste()
        ' Pasting is limited to when the clipboard holds text, matching the check that enables the
        ' menu item.
        If My.Computer.Clipboard.GetDataObject().GetDataPresent(DataFormats.Text) Then
            TextBox1.Paste()
        End If
    End Sub

    ' 編集メニュー:全て選択
    Private Sub EditSelectAll()
        TextBox1.SelectAll()
    End Sub

#End Region

#Region "書式メニュー"

    ' 書式メニュー:フォント
    Private Sub OptionFont()
        ' フォントダイアログの初期表示を設定
        FontDialog1.Font = TextBox1.Font

        ' フォントダイアログの表示
        If FontDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            ' 選択フォントの反映
            If FontDialog1.Font.Bold = False AndAlso FontDialog1.Font.Italic = False Then
                ' The font is rebuilt using only the Bold and Italic flags, so other styles the
                ' dialog allows, such as underline, are dropped; the four cases cover every
                ' combination.
                TextBox1.Font = New Font(FontDialog1.Font, FontStyle.Regular)
            End If
            If FontDialog1.Font.Bold = False AndAlso FontDialog1.Font.Italic = True Then
                TextBox1.Font = New Font(FontDialog1.Font, FontStyle.Italic)
            End If
            If FontDialog1.Font.Bold = True AndAlso FontDialog1.Font.Italic = False Then
                TextBox1.Font = New Font(FontDialog1.Font, FontStyle.Bold)
            End If
            If FontDialog1.Font.Bold = True AndAlso FontDialog1.Font.Italic = True Then
                TextBox1.Font = New Font(FontDialog1.Font, FontStyle.Bold Or FontStyle.Italic)
            End If

            ' Stored as text in the form the load code parses: Size.ToString gives a value like
            ' "10.5" and the flags give "True" or "False".
            dat(0) = TextBox1.Font.Name
            dat(1) = TextBox1.Font.Size.ToString
            dat(2) = TextBox1.Font.Bold.ToString
            dat(3) = TextBox1.Font.Italic.ToString
            ' 選択フォントをファイルに保存
            Using sw As New StreamWriter(datPath, False, System.Text.Encoding.GetEncoding("shift-jis"))
                ' Exactly five lines are written, so the loader's five-line limit reads them back
                ' in the same slots; memo.dat is always Shift-JIS whatever dat(4) says.
                For i As Integer = 0 To 4
                    sw.WriteLine(dat(i))
                Next
            End Using

        End If
    End Sub

    ' 書式メニュー/文字コード:SJIS
    Private Sub OptionEncodeSJIS()
        ' 文字コードの設定
        dat(4) = "shift-jis"
        ' The choice is saved at once but the text already loaded is not re-read; it applies to
        ' the next open or save.
        mnuOptionEncodeSJIS.Checked = True
        mnuOptionEncodeUnicode.Checked = False
        ' 文字コードをファイルに保存
        Using sw As New StreamWriter(datPath, False, System.Text.Encoding.GetEncoding("shift-jis"))
            For i As Integer = 0 To 4
                sw.WriteLine(dat(i))
            Next
        End Using
    End Sub

    ' 書式メニュー/文字コード:Unicode(utf-8)
    Private Sub OptionEncodeUnicode()
        ' 文字コードの設定
        dat(4) = "utf-8"
        ' As with the Shift-JIS option, the setting is stored immediately and only affects later
        ' reads and writes.
        mnuOptionEncodeSJIS.Checked = False
        mnuOptionEncodeUnicode.Checked = True
        ' 文字コードをファイルに保存
        Using sw As New StreamWriter(datPath, False, System.Text.Encoding.GetEncoding("shift-jis"))
            For i As Integer = 0 To 4
                sw.WriteLine(dat(i))
            Next
        End Using
    End Sub

#End Region

#Region "ファイル処理"

    ' 文書の新規作成
    Private Sub FileNew()
        ' Only dirty text prompts; answering No leaves text, name and flag untouched.
        If Me.textIsDirty = True Then
            Dim result As System.Windows.Forms.DialogResult = _
            MessageBox.Show("編集中の文書を保存せずに閉じますか?", "memo", _
            MessageBoxButtons.YesNo)
            If result <> DialogResult.Yes Then
                Return
            End If
        End If
        ' Clearing can raise TextChanged, so the flag and the title are reset after it.
        TextBox1.Clear()
        Me.textIsDirty = False
        Me.Text = title & " : " & newFileName
        FileName = newFileName
        ' Restoring the placeholder makes the next Save go through Save As.
        currentFileName = newFileName
    End Sub

    ' 文書を開く
    Private Sub FileOpen()
        If Me.textIsDirty = True Then
            Dim result As System.Windows.Forms.DialogResult = _
            MessageBox.Show("編集中の文書を保存せずに閉じますか?", "memo", _
            MessageBoxButtons.YesNo)
            If result <> DialogResult.Yes Then
                Return
            End If
        End If
        OpenFileDialog1.Filter = Me.fileFilter
        ' If the dialog still carries its own control name as file name, it is blanked so the
        ' dialog does not suggest it.
        If OpenFileDialog1.FileName = "OpenFileDialog1" Then OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The file is decoded with the configured encoding; the state below is updated only
            ' after the whole file has been read.
            Using sr As New StreamReader(OpenFileDialog1.FileName, System.Text.Encoding.GetEncoding(dat(4)))
                TextBox1.Text = sr.ReadToEnd()
                Me.textIsDirty = False
                ' currentFileName keeps the full path for saving, while FileName gets only the
                ' name used in the title and the dialogs.
                Me.currentFileName = OpenFileDialog1.FileName
                Me.Text = title & " : " & My.Computer.FileSystem.GetFileInfo(Me.currentFileName).Name
                FileName = My.Computer.FileSystem.GetFileInfo(Me.currentFileName).Name
                OpenFileDialog1.FileName = FileName
                OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.GetFileInfo(Me.currentFileName).DirectoryName
                SaveFileDialog1.FileName = FileName
                SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.GetFileInfo(Me.currentFileName).DirectoryName
            End Using
        End If
    End Sub

    ' 文書を保存する
    Private Sub FileSave()
        ' An unsaved document has no real path yet; returning after FileSaveAs keeps the write
        ' below from targeting the placeholder name.
        If Me.FileName = Me.newFileName Then
            Me.FileSaveAs()
            Return
        End If
        ' Appending is off, so the file is replaced completely and encoded with dat(4).
        Using sw As New StreamWriter(Me.currentFileName, False, System.Text.Encoding.GetEncoding(dat(4)))
            sw.Write(TextBox1.Text)
            Me.textIsDirty = False
            ' Rebuilding the title drops the "*" that TextChanged added.
            Me.Text = title & " : " & My.Computer.FileSystem.GetFileInfo(Me.currentFileName).Name
        End Using
    End Sub

    ' 文書に名前を付けて保存する
    Private Sub FileSaveAs()
        Dim fileIsNew As Boolean = False
        Dim result As DialogResult
        If Me.FileName = Me.newFileName Then
            ' 新規作成の場合
            FileName = "memo-" & Date.Now.ToString("yyyyMMdd-HHmmss") & ".txt"
            ' Marks that the timestamp name was only a suggestion, so a cancelled dialog or a
            ' refused overwrite can put the placeholder back below.
            fileIsNew = True
        End If
        ' A new document is offered a name of the form memo-yyyyMMdd-HHmmss.txt built from the
        ' current time; an existing one is offered its current name.
        SaveFileDialog1.FileName = FileName
        ' The dialog's own overwrite prompt is off because the check below asks instead, which
        ' lets a refusal restore the placeholder name.
        SaveFileDialog1.OverwritePrompt = False
        SaveFileDialog1.Filter = Me.fileFilter
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Answering No returns without writing; for a new document the placeholder is restored
            ' so the next Save asks for a name again.
            If System.IO.File.Exists(SaveFileDialog1.FileName) Then
                result = MessageBox.Show("同じ名前のファイルがあります。上書きしますか?", _
                         "ファイルの新規作成", MessageBoxButtons.YesNo)
                If result <> DialogResult.Yes Then
                    If fileIsNew Then FileName = Me.newFileName
                    Return
                End If
            End If
            ' After writing, the path, title and both dialogs are updated in the same way as after
            ' opening a file.
            Using sw As New StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.GetEncoding(dat(4)))
                sw.Write(TextBox1.Text)
                Me.textIsDirty = False
                Me.currentFileName = SaveFileDialog1.FileName
                Me.Text = title & " : " & My.Computer.FileSystem.GetFileInfo(Me.currentFileName).Name
                FileName = My.Computer.FileSystem.GetFileInfo(Me.currentFileName).Name
                OpenFileDialog1.FileName = FileName
                OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.GetFileInfo(Me.currentFileName).DirectoryName
                SaveFileDialog1.FileName = FileName
                SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.GetFileInfo(Me.currentFileName).DirectoryName
            End Using
        Else
            ' A cancelled dialog also undoes the suggested timestamp name for a new document.
            If fileIsNew Then
                FileName = Me.newFileName
            End If
        End If
    End Sub

    ' テキストが変更された時
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Only the first change after a load or save appends "*", so the title never gains more
        ' than one.
        If Me.textIsDirty = False Then
            Me.textIsDirty = True
            Me.Text = Me.Text + "*"
        End If
    End Sub

    ' アプリケーションを終了する時
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No cancels the close; Yes closes without saving, as no save option is offered
        ' here.
        If Me.textIsDirty = True Then
            Dim result As System.Windows.Forms.DialogResult = _
            MessageBox.Show("編集中の作業を保存せずに閉じますか?", "memo", _
            MessageBoxButtons.YesNo)
            If result <> DialogResult.Yes Then
                e.Cancel = True
            End If
        End If
    End Sub

#End Region

#Region "印刷処理"

    ' 印刷:ページ設定
    Private Sub PrintPageSetup()
        ' The page setup dialog edits PrintDocument1's default page settings, which preview and
        ' print then use.
        Try
            PageSetupDialog1.Document = PrintDocument1
            PageSetupDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ' 印刷:プレビュー
    Private Sub PrintPreview()
        Try
            ' The document's controller is captured before the preview dialog can replace it.
            Dim controller As PrintController = PrintDocument1.PrintController
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()
            ' Mono's preview dialog leaves its preview controller on the document, so Print would
            ' preview again.
            PrintDocument1.PrintController = controller
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ' 印刷:印刷
    Private Sub PrintPrint()
        Try
            PrintDialog1.Document = PrintDocument1
            If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Print raises PrintPage once for each page until HasMorePages is False.
                PrintDocument1.Print()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ' PrintDocument1_PrintPage
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Characters already printed
        Static charsPrinted As Integer

        ' Local variables
        Dim header As String = currentFileName
        ' The header is the full path, or the placeholder for an unsaved document, measured in the
        ' small header font.
        Dim headerSizeF As SizeF = e.Graphics.MeasureString(header, headerFont)
        ' The rule under the header is drawn at the header's bottom edge across the full margin
        ' width.
        Dim lineStart As PointF = New PointF(e.MarginBounds.Left, _
          e.MarginBounds.Top + headerSizeF.Height)
        Dim lineEnd As PointF = New PointF(e.MarginBounds.Right, _
          e.MarginBounds.Top + headerSizeF.Height)

        ' Draw header
        e.Graphics.DrawString(header, Me.headerFont, Brushes.Black, _
          e.MarginBounds.Left, _
          e.MarginBounds.Top)
        ' Draw the line below the header
        e.Graphics.DrawLine(Pens.Black, lineStart, lineEnd)

        ' Calculate the Layout
        Dim footerText As String = "PAGE: " & currentPageNumber.ToString
        Dim footerSizeF As SizeF = e.Graphics.MeasureString(footerText, headerFont)
        ' The footer is placed by moving up its own height from the bottom margin, so its text
        ' ends at the margin.
        Dim footerTop As Single = e.MarginBounds.Bottom - footerSizeF.Height

        ' Draw footer
        e.Graphics.DrawString(footerText, Me.headerFont, Brushes.Black, _
          e.MarginBounds.Left, footerTop)
        lineStart.X = e.MarginBounds.Left
        lineStart.Y = footerTop
        lineEnd.X = e.MarginBounds.Right
        lineEnd.Y = footerTop
        ' Draw the line above the footer
        e.Graphics.DrawLine(Pens.Black, lineStart, lineEnd)

        ' Text that remains to be printed
        Dim printString As String = TextBox1.Text.Substring(charsPrinted)
        ' Calculate the size of the body area.
        Dim bodyFontHeight As Single = TextBox1.Font.GetHeight(e.Graphics)
        Dim bodyHeight As Single = e.MarginBounds.Height - headerSizeF.Height - _
          bodyFontHeight - footerSizeF.Height - bodyFontHeight
        ' The body starts one body line below the header, matching the gap subtracted above.
        Dim layoutRectangle As New RectangleF( _
          e.MarginBounds.Left, _
          e.MarginBounds.Top + headerSizeF.Height + bodyFontHeight, _
          e.MarginBounds.Width, _
          bodyHeight)
        ' LineLimit draws only whole lines, so a cut-off last line is not half drawn and the
        ' measured character count covers complete lines only.
        Dim format As New StringFormat(StringFormatFlags.LineLimit)

        ' Draw the content.
        e.Graphics.DrawString(printString, TextBox1.Font, _
          Brushes.Black, layoutRectangle, format)

        ' Determine if we need to print more pages
        Dim sizeF As SizeF = _
          New SizeF(e.MarginBounds.Width, _
          bodyHeight)

        ' charsFitted: number of characters that fit in the body area
        ' linesFilled: number of lines that fit in the body area
        Dim charsFitted As Integer
        Dim linesFilled As Integer
        ' Measured with the same text, font, area and format as the DrawString call, so
        ' charsFitted matches what was actually drawn on this page.
        e.Graphics.MeasureString(printString, TextBox1.Font, sizeF, format, _
          charsFitted, linesFilled)

        ' charsPrinted is Static, so it keeps its value between PrintPage calls of one job and
        ' between jobs. It is the offset in TextBox1.Text where the next page starts.
        charsPrinted = charsPrinted + charsFitted

        ' With 5000 characters and 2000 fitting per page, the offsets become 2000 and then 4000
        ' with more pages, and the third page reaches 5000 and ends the job.
        If charsPrinted < TextBox1.Text.Length Then
            e.HasMorePages = True
            ' The number is raised for the next page's footer before that page is drawn.
            Me.currentPageNumber = Me.currentPageNumber + 1
        Else
            e.HasMorePages = False
            ' Resetting here on the last page lets the next preview or print start again from the
            ' first character and page 1.
            charsPrinted = 0
            Me.currentPageNumber = 1
        End If
    End Sub

#End Region

#Region "検索・置換"

    ' 検索:検索
    Private Sub EditFind()
        ' 検索ダイアログボックスを表示
        Dim fDialog = New FindDialog
        ' With the form as owner, the modeless dialog stays above it while editing continues,
        ' because Show does not block.
        fDialog.Owner = Me
        ' The dialog is given the current search text so it opens with the last term.
        fDialog.StrFind = StrFind
        fDialog.Show()

        ' [検索]メニューを選択不能とする  
        mnuEditFind.Enabled = False
        ' Both the menu item and the toolbar button are disabled so that neither can open a second
        ' find dialog.
        tbEditFind.Enabled = False
    End Sub

    ' 検索:前方検索
    Friend Sub EditFindNext()
        Dim iResult As Integer
        ' Searching starts at the caret. With text "abcabc", find "abc" and selection (0,3), the
        ' start moves to 1 and the match at 3 is selected; a further call starts at 4 and reports
        ' no match.
        Dim iPos As Integer = TextBox1.SelectionStart

        '選択されている文字列が検索対象の文字列と同じ場合は、
        '選択位置を検索文字列の始点の１つ右にする
        If TextBox1.SelectedText = StrFind Then iPos = iPos + 1

        ' 指定位置から文字列を検索する
        iResult = TextBox1.Text.IndexOf(StrFind, iPos)

        ' 検索された場合
        If iResult > -1 Then
            ' 見つかった文字列を選択状態にする
            TextBox1.Select(iResult, StrFind.Length)
            ' Scrolling brings the new selection into view.
            TextBox1.ScrollToCaret()
        Else
            ' 見つからなかった場合
            MessageBox.Show("'" & StrFind & "'が見つかりません", "前方検索")
        End If
    End Sub

    ' 検索:後方検索
    Friend Sub EditFindPrev()
        Dim iResult As Integer
        ' With text "abcabc", find "abc" and selection (3,3), the start moves to 2 and LastIndexOf
        ' finds the match at 0, the last one that ends by index 2.
        Dim iPos As Integer = TextBox1.SelectionStart

        '選択されている文字列が検索対象の文字列と同じ場合は、
        '選択位置を検索文字列の始点の１つ左にする
        If TextBox1.SelectedText = StrFind Then
            iPos = iPos - 1
            ' A selected match at index 0 leaves nothing before it, so the search ends with the
            ' not-found message.
            If iPos < 0 Then
                MessageBox.Show("'" & StrFind & "'が見つかりません", "後方検索")
                Exit Sub
            End If
        End If

        ' 指定位置から前の方向に文字列を検索する
        iResult = TextBox1.Text.LastIndexOf(StrFind, iPos)

        ' 検索された場合
        If iResult > -1 Then
            ' 見つかった文字列を選択状態にする
            TextBox1.Select(iResult, StrFind.Length)
            ' The found match is selected and scrolled into view, in the same way as the forward
            ' search.
            TextBox1.ScrollToCaret()
        Else
            ' 見つからなかった場合
            MessageBox.Show("'" & StrFind & "'が見つかりません", "後方検索")
        End If
    End Sub

    ' 編集:置換
    Private Sub EditReplace()
        ' 置換ダイアログボックスを表示
        Dim rDialog As New ReplaceDialog
        ' The dialog is prefilled with the last search and replacement texts.
        rDialog.StrFind = StrFind
        rDialog.StrReplace = strReplace

        ' 「置換」が選択された場合
        If rDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            StrFind = rDialog.StrFind
            strReplace = rDialog.StrReplace

            ' String.Replace rejects an empty search string, so an empty term ends here after it
            ' has been stored.
            If StrFind.Length = 0 Then Exit Sub

            ' 選択された文字列を置換するかを確認 
            Dim msg As String = " ｢" & StrFind & "｣ を、すべて ｢" & strReplace & "｣ に置き換えますか?"
            If MessageBox.Show(msg, "置換", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
                ' 文字列を置換し、選択状態を解除する。
                TextBox1.Text = TextBox1.Text.Replace(StrFind, strReplace)
                ' Replacing Text raises TextChanged, so the document becomes dirty; the caret is
                ' then moved to the start with no selection.
                TextBox1.Select(0, 0)
                TextBox1.ScrollToCaret()
            End If
        End If
    End Sub

#End Region

#Region "ヘルプ"

    ' ヘルプ:ヘルプトピックの表示
    Private Sub HelpIndex()
        Try
            ' Any failure to show the help file is reported with a single not-found message,
            ' whatever its cause.
            System.Windows.Forms.Help.ShowHelp(Me, helpFileName)
        Catch ex As Exception
            MessageBox.Show("ヘルプファイルが見つかりません")
        End Try
    End Sub

    ' ヘルプ：バージョン情報表示
    Private Sub HelpAbout()
        Dim aDialog As New About
        ' About is shown modally, so the editor waits until it closes.
        aDialog.ShowDialog()
    End Sub

#End Region

#End Region

#Region "ToolStrip"

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

        ' Toolbar items are told apart by their Tag text; an item whose Tag matches none of the
        ' branches does nothing.
        Dim itemName As String = CStr(e.ClickedItem.Tag)

        If itemName = "FileNew" Then
            FileNew()
        ElseIf itemName = "FileOpen" Then
            FileOpen()
        ElseIf itemName = "FileSave" Then
            FileSave()
        ElseIf itemName = "FilePrint" Then
            PrintPrint()
        ElseIf itemName = "EditCut" Then
            EditCut()
        ElseIf itemName = "EditCopy" Then
            EditCopy()
        ElseIf itemName = "EditPaste" Then
            EditPaste()
        ElseIf itemName = "EditFind" Then
            EditFind()
        End If


    End Sub

#End Region

#Region "DragDrop"

    Private Sub Form1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        ' Effect is set only for file drops; other data keeps the default of no effect, which
        ' refuses the drop.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub

    Private Sub Form1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' The same discard prompt as FileNew and FileOpen; answering No ignores the drop.
        If Me.textIsDirty = True Then
            Dim result As System.Windows.Forms.DialogResult = _
            MessageBox.Show("編集中の文書を保存せずに閉じますか?", "memo", _
            MessageBoxButtons.YesNo)
            If result <> DialogResult.Yes Then
                Return
            End If
        End If
        Dim files() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        ' Only the first of several dropped files is opened.
        Dim filePath As String = files(0)

        ' The dropped file is loaded with the configured encoding, and the state is updated as in
        ' FileOpen.
        Using sr As New StreamReader(filePath, System.Text.Encoding.GetEncoding(dat(4)))
            TextBox1.Text = sr.ReadToEnd()
            Me.textIsDirty = False
            Me.currentFileName = filePath
            Me.Text = title & " : " & My.Computer.FileSystem.GetFileInfo(filePath).Name
            FileName = My.Computer.FileSystem.GetFileInfo(filePath).Name
            OpenFileDialog1.FileName = FileName
            OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.GetFileInfo(filePath).DirectoryName
            SaveFileDialog1.FileName = FileName
            SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.GetFileInfo(filePath).DirectoryName
        End Using
    End Sub

#End Region

End Class

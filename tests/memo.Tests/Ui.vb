' Drives memo as a user would: opens Form1 as the program does and answers the modal dialogs that
' its jobs open, from a timer of the test's own thread, which runs inside the dialog's loop.
Module Ui

    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ticker As Timer
    Private last As Form

    ' Form1 as My.Application.OnCreateMainForm names it: the default instance, shown.
    Function Open() As memo.Form1
        Dim f = memo.My.MyProject.Forms.Form1
        f.Show()
        Watch()
        Return f
    End Function

    ' Answers the modal dialogs that open from now on in turn; one with no answer left is
    ' cancelled, so that a dialog the test did not expect fails it instead of hanging it.
    Sub Watch()
        Settle()
        ticker = New Timer With {.Interval = 50}
        AddHandler ticker.Tick,
            Sub()
                Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(o) o.Modal AndAlso o.Visible AndAlso o IsNot last)
                If dialog Is Nothing Then Return
                ' Answered once a showing: a dialog such as the print preview is shown again later.
                last = dialog
                AddHandler dialog.VisibleChanged, Sub() If last Is dialog Then last = Nothing
                If answers.Count > 0 Then answers.Dequeue()(dialog) Else dialog.DialogResult = DialogResult.Cancel
            End Sub
        ticker.Start()
    End Sub

    Sub Answer(ParamArray acts() As Action(Of Form))
        For Each act In acts
            answers.Enqueue(act)
        Next
    End Sub

    Sub Settle()
        If ticker IsNot Nothing Then ticker.Stop()
        ticker = Nothing
        last = Nothing
        answers.Clear()
    End Sub

    ' Closes a message box or dialog with the given result.
    Function Press(result As DialogResult) As Action(Of Form)
        Return Sub(d) d.DialogResult = result
    End Function

    ' Presses a dialog's OK, Open or Save button.
    Sub Accept(d As Form)
        CType(d.AcceptButton, Button).PerformClick()
    End Sub

    ' The file name box of a file dialog.
    Function NameBox(d As Form) As ComboBox
        Return d.Controls.OfType(Of ComboBox).Where(Function(c) c.GetType() Is GetType(ComboBox))(1)
    End Function

    ' Types path into a file dialog's name box and presses Open or Save.
    Function Pick(path As String) As Action(Of Form)
        Return Sub(d)
                   NameBox(d).Text = path
                   Accept(d)
               End Sub
    End Function

    ' Raises an event as the mouse does, through its protected On... method.
    Sub Raise(target As Object, onEvent As String, e As EventArgs)
        target.GetType().GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ' A mouse click on a toolbar item. Under Mono, PerformClick raises the button's Click but not
    ' the ToolStrip's ItemClicked, which Form1 handles and a real click raises.
    Sub Click(item As ToolStripItem)
        If item.Enabled Then Raise(item.Owner, "OnItemClicked", New ToolStripItemClickedEventArgs(item))
    End Sub
End Module

' Base of the tests that open Form1: no memo.dat at the start and the old one put back afterwards,
' a folder for their files, and every window closed (a question about unsaved text answered はい).
Public MustInherit Class FormTest
    Implements IDisposable

    Protected Shared ReadOnly SJIS As Text.Encoding = Text.Encoding.GetEncoding("shift-jis")
    Protected ReadOnly Dat As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "memo.dat")
    ' The folders of the run's tests, emptied when a run starts. A test's folder stays until then:
    ' Mono's file dialog opens in the folder it last showed and fails on one that is gone.
    Friend Shared ReadOnly Folders As String = IO.Path.Combine(IO.Path.GetTempPath(), "memo-tests")
    Protected ReadOnly Dir As String = IO.Directory.CreateDirectory(IO.Path.Combine(Folders, Guid.NewGuid().ToString("N"))).FullName
    Private ReadOnly saved As Byte()

    Sub New()
        If IO.File.Exists(Dat) Then saved = IO.File.ReadAllBytes(Dat)
        IO.File.Delete(Dat)
    End Sub

    ' A file of the test's folder with text in Shift-JIS.
    Protected Function SjisFile(name As String, text As String) As String
        Dim path = IO.Path.Combine(Dir, name)
        IO.File.WriteAllText(path, text, SJIS)
        Return path
    End Function

    Sub Dispose() Implements IDisposable.Dispose
        Watch()
        For Each f In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            Answer(Press(DialogResult.Yes))
            f.Close()
        Next
        Settle()
        If saved Is Nothing Then IO.File.Delete(Dat) Else IO.File.WriteAllBytes(Dat, saved)
    End Sub
End Class

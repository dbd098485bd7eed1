' Drives memo as a user would: opens Form1 as the program does and answers the modal dialogs that
' its jobs open, from a timer of the test's own thread, which runs inside the dialog's loop.
Module Ui

    Private pending As Timer

    ' Form1 as My.Application.OnCreateMainForm names it: the default instance, shown.
    Function Open() As memo.Form1
        Dim f = memo.My.MyProject.Forms.Form1
        f.Show()
        Return f
    End Function

    ' Hands the modal dialogs that open next, in turn, to the answers.
    Sub Answer(ParamArray answers() As Action(Of Form))
        Settle()
        Dim queue As New Queue(Of Action(Of Form))(answers)
        Dim last As Form = Nothing
        pending = New Timer With {.Interval = 50}
        AddHandler pending.Tick,
            Sub()
                Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(o) o.Modal AndAlso o.Visible AndAlso o IsNot last)
                If dialog Is Nothing Then Return
                last = dialog
                Dim act = queue.Dequeue()
                If queue.Count = 0 Then Settle()
                act(dialog)
            End Sub
        pending.Start()
    End Sub

    ' An answer that closes a message box or dialog with the given result.
    Function Press(result As DialogResult) As Action(Of Form)
        Return Sub(d) d.DialogResult = result
    End Function

    ' An answer that types path into a file dialog's name box and presses Open or Save.
    Function Pick(path As String) As Action(Of Form)
        Return Sub(d)
                   d.Controls.OfType(Of ComboBox).Where(Function(c) c.GetType() Is GetType(ComboBox))(1).Text = path
                   CType(d.AcceptButton, Button).PerformClick()
               End Sub
    End Function

    ' Raises an event as the mouse does, through its protected On... method.
    Sub Raise(target As Object, onEvent As String, e As EventArgs)
        target.GetType().GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ' A mouse click on a toolbar button. Under Mono, PerformClick raises the button's Click but
    ' not the ToolStrip's ItemClicked, which Form1 handles and a real click raises.
    Sub Click(button As ToolStripItem)
        If button.Enabled Then Raise(button.Owner, "OnItemClicked", New ToolStripItemClickedEventArgs(button))
    End Sub

    ' Stops answering.
    Sub Settle()
        If pending IsNot Nothing Then pending.Stop()
        pending = Nothing
    End Sub
End Module

' Base of the tests that open Form1: a folder for their files, memo.dat put back as it was, and
' every window closed afterwards (a question about unsaved text answered はい).
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly Dat As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "memo.dat")
    Protected ReadOnly Dir As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "memo-tests", Guid.NewGuid().ToString("N"))).FullName
    Private ReadOnly saved As Byte()

    Sub New()
        If IO.File.Exists(Dat) Then saved = IO.File.ReadAllBytes(Dat)
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            Answer(Press(DialogResult.Yes))
            f.Close()
            Settle()
        Next
        If saved Is Nothing Then IO.File.Delete(Dat) Else IO.File.WriteAllBytes(Dat, saved)
        IO.Directory.Delete(Dir, True)
    End Sub
End Class

''' <summary>
''' Prompt for find and replace text: the caller sets StrFind and StrReplace before showing it, Load
''' copies them into the two boxes, edits write back, and the caller reads the fields afterwards.
''' </summary>
Public Class ReplaceDialog

    Public StrFind As String
    Public StrReplace As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ReplaceDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = StrFind
        TextBox2.Text = StrReplace
    End Sub

    ''' <summary>
    ''' Fields follow every keystroke, so they hold edited text even after Cancel; check
    ''' DialogResult first.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox1.TextChanged
        StrFind = TextBox1.Text
    End Sub
    Private Sub TextBox2_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox2.TextChanged
        StrReplace = TextBox2.Text
    End Sub
End Class

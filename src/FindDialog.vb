Public Class FindDialog

    Public StrFind As String

    ''' <summary>
    ''' Form1.EditFind sets StrFind and Owner before showing the dialog modeless.
    ''' </summary>
    Private Sub FindDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = StrFind
    End Sub

    ''' <summary>
    ''' Every edit goes to the owner's StrFind too, which its EditFindNext and EditFindPrev search
    ''' for.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox1.TextChanged
        StrFind = TextBox1.Text
        CType(Me.Owner, Form1).StrFind = StrFind
    End Sub

    ' As in Form1.EditReplace, an empty search word does nothing.
    Private Sub FindNext_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindNext_Button.Click
        If StrFind = "" Then Exit Sub
        CType(Me.Owner, Form1).EditFindNext()
    End Sub

    Private Sub FindPrev_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindPrev_Button.Click
        If StrFind = "" Then Exit Sub
        CType(Me.Owner, Form1).EditFindPrev()
    End Sub

    Private Sub Close_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Button.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Form1.EditFind disabled its find menu and button while the dialog is open.
    ''' </summary>
    Private Sub FindDialog_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CType(Me.Owner, Form1).mnuEditFind.Enabled = True
        CType(Me.Owner, Form1).tbEditFind.Enabled = True
    End Sub
End Class

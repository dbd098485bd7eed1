<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FindDialog
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FindNext_Button = New System.Windows.Forms.Button
        Me.FindPrev_Button = New System.Windows.Forms.Button
        Me.Close_Button = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'FindNext_Button
        '
        Me.FindNext_Button.Location = New System.Drawing.Point(16, 56)
        Me.FindNext_Button.Name = "FindNext_Button"
        Me.FindNext_Button.Size = New System.Drawing.Size(80, 21)
        Me.FindNext_Button.TabIndex = 1
        Me.FindNext_Button.Text = "前方検索"
        '
        'FindPrev_Button
        '
        Me.FindPrev_Button.Location = New System.Drawing.Point(104, 56)
        Me.FindPrev_Button.Name = "FindPrev_Button"
        Me.FindPrev_Button.Size = New System.Drawing.Size(80, 21)
        Me.FindPrev_Button.TabIndex = 2
        Me.FindPrev_Button.Text = "後方検索"
        '
        'Close_Button
        '
        Me.Close_Button.Location = New System.Drawing.Point(200, 56)
        Me.Close_Button.Name = "Close_Button"
        Me.Close_Button.Size = New System.Drawing.Size(80, 21)
        Me.Close_Button.TabIndex = 3
        Me.Close_Button.Text = "閉じる"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "検索する語"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(16, 24)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(264, 19)
        Me.TextBox1.TabIndex = 0
        '
        'FindDialog
        '
        Me.AcceptButton = Me.FindNext_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Close_Button
        Me.ClientSize = New System.Drawing.Size(296, 90)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Close_Button)
        Me.Controls.Add(Me.FindPrev_Button)
        Me.Controls.Add(Me.FindNext_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FindDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "検索"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FindNext_Button As System.Windows.Forms.Button
    Friend WithEvents FindPrev_Button As System.Windows.Forms.Button
    Friend WithEvents Close_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

End Class

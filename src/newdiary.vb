''' <summary>
''' Dialog for starting a new entry: OK closes it with an OK result, then blanks the main form's
''' date, title and body boxes and its file-path label.
''' </summary>
Public Class newdiary

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        main.TextBox1.Text = ""
        main.TextBox2.Text = ""
        main.RichTextBox1.Text = ""
        main.Label6.Text = ""
    End Sub
End Class

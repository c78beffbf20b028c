Public Class main

    Private Sub 新規ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新規ToolStripMenuItem.Click
        newdiary.ShowDialog()
    End Sub

    Private Sub 開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開くToolStripMenuItem.Click
        readok.ShowDialog()
    End Sub

    Private Sub 保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存ToolStripMenuItem.Click
        ' An entry without a file gets one, offered under today's date as readok does.
        If Label6.Text = "" Then
            SaveFileDialog1.FileName = DateString
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            Label6.Text = SaveFileDialog1.FileName
        End If
        ' The format that readok reads: its six characters and five more, then date, title and body.
        System.IO.File.WriteAllText(Label6.Text, "あっさり日記Ver.1" & vbCrLf & TextBox1.Text & vbCrLf & TextBox2.Text & vbCrLf & RichTextBox1.Text)
    End Sub

    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub main_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' quit's OK ends the program through its End; キャンセル keeps the window open.
        If quit.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            e.Cancel = True
        End If
    End Sub
End Class

Public Class readok

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        ' Today's date is offered as the file name.
        main.OpenFileDialog1.FileName = DateString
        main.OpenFileDialog1.ShowDialog()
        Dim referencedfile As String = ""
        If My.Computer.FileSystem.FileExists(main.OpenFileDialog1.FileName) Then
            referencedfile = System.IO.File.ReadAllText(main.OpenFileDialog1.FileName)
        End If
        ' A missing or empty file ends here without a message.
        If referencedfile = "" Then
            Exit Sub
        End If
        If Mid(referencedfile, 1, 6) = "あっさり日記" Then
            Dim referencedlen As Long = Len(referencedfile)
            Dim sonkei As Integer
            ' Lines end in CR LF and the date starts at index 13. Taking sonkei − 14 characters
            ' drops the CR: a 10-character date at indices 13–22 puts LF at 24, giving 10.
            For sonkei = 13 To referencedlen - 1
                If referencedfile(sonkei) = ControlChars.Lf Then
                    Exit For
                End If
            Next sonkei
            main.TextBox1.Text = Mid(System.IO.File.ReadAllText(main.OpenFileDialog1.FileName), 14, sonkei - 14)
            Dim title As Integer
            For title = sonkei + 1 To referencedlen - 1
                If referencedfile(title) = ControlChars.Lf Then
                    Exit For
                End If
            Next title
            main.TextBox2.Text = Mid(System.IO.File.ReadAllText(main.OpenFileDialog1.FileName), sonkei + 2, title - sonkei - 2)
            ' Mid stops at the end of the text, so this overlong length takes the whole rest.
            main.RichTextBox1.Text = Mid(System.IO.File.ReadAllText(main.OpenFileDialog1.FileName), title + 2, referencedlen - title + 1)
            main.Label6.Text = main.OpenFileDialog1.FileName
        Else
            MsgBox("このファイルは「あっさり日記」の互換ファイルではありません。または「あっさり日記」の新しいバージョンのファイルの可能性があり、読み込む事ができませんでした。")
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class

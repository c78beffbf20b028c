''' <summary>
''' Loads a saved diary entry into the main form once the user confirms. The file must begin with a
''' six-character header, then a date line and a title line each ended by CR LF, then the body; the
''' path goes into a label.
''' </summary>
Public Class readok

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        ' Suggests today's date as the file name; if the open dialog is cancelled, that name
        ' remains and is read only if such a file exists.
        main.OpenFileDialog1.FileName = DateString
        main.OpenFileDialog1.ShowDialog()
        Dim referencedfile As String = ""
        If My.Computer.FileSystem.FileExists(main.OpenFileDialog1.FileName) Then
            referencedfile = System.IO.File.ReadAllText(main.OpenFileDialog1.FileName)
        End If
        ' A missing or empty file leaves the main form unchanged.
        If referencedfile = "" Then
            Exit Sub
        End If
        If Mid(referencedfile, 1, 6) = "あっさり日記" Then
            Dim referencedlen As Long = Len(referencedfile)
            Dim dateend As Integer
            ' Lines end in CR LF and the date starts at index 13. Taking dateend − 14 characters
            ' drops the CR: a 10-character date at indices 13–22 puts LF at 24, giving 10.
            For dateend = 13 To referencedlen - 1
                If referencedfile(dateend) = ControlChars.Lf Then
                    Exit For
                End If
            Next dateend
            main.TextBox1.Text = Mid(System.IO.File.ReadAllText(main.OpenFileDialog1.FileName), 14, dateend - 14)
            Dim titleend As Integer
            For titleend = dateend + 1 To referencedlen - 1
                If referencedfile(titleend) = ControlChars.Lf Then
                    Exit For
                End If
            Next titleend
            ' Mid is one-based, so dateend + 2 is the first character after the date line's LF,
            ' and the length stops before the CR at titleend − 1.
            main.TextBox2.Text = Mid(System.IO.File.ReadAllText(main.OpenFileDialog1.FileName), dateend + 2, titleend - dateend - 2)
            ' The body starts after the title line's LF; the length runs two past the end, and Mid
            ' returns everything to the end.
            main.RichTextBox1.Text = Mid(System.IO.File.ReadAllText(main.OpenFileDialog1.FileName), titleend + 2, referencedlen - titleend + 1)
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

Public Class FormPageRange
    ''' <summary>
    ''' Path of the page-range file, taken from the first command-line argument; it is read at load
    ''' and overwritten when OK is chosen.
    ''' </summary>
    Private FilePath As String

    Private Sub PageRangeLoad(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CommandLines() As String
        Dim PageRange As String

        '引数取得
        CommandLines = System.Environment.GetCommandLineArgs()
        ' GetCommandLineArgs puts the executable path at index 0, so an upper bound below 1 means
        ' no file path was passed.
        If UBound(CommandLines) < 1 Then
            MsgBox("●●●エラー●●●引数にページ範囲指定ファイルのフルパスを指定してください。")
            Application.Exit()
        Else
            FilePath = CommandLines(1)
            ' A missing file is not an error: the dialog opens with all pages selected, and OK
            ' then creates the file.
            If My.Computer.FileSystem.FileExists(FilePath) = False Then
                PageRange = "ALL"
            Else
                PageRange = GetPageRange(FilePath)
            End If

            ' "ALL" marks every page; any other string is shown as the range text and selects the
            ' range option.
            If PageRange = "ALL" Then
                TextBoxPageRange.Text = ""
                rbAllPage.Checked = True
                rbPageRange.Checked = False
            Else
                TextBoxPageRange.Text = PageRange
                rbAllPage.Checked = False
                rbPageRange.Checked = True
            End If
        End If

        ' KeyPreview lets the form's KeyUp handler see Enter and Escape even while the text box
        ' has focus.
        Me.KeyPreview = True
    End Sub

    Private Function GetPageRange(ByVal File As String) As String
        Dim PageRangeFileReader As System.IO.StreamReader
        Dim LineString As String
        Dim PageRange As String

        'ファイルからページ範囲情報の読み込み
        PageRange = ""
        ' The file is line-based: a line reading exactly "PageRange" followed by the value line,
        ' the same layout WritePageRange produces.
        PageRangeFileReader = New System.IO.StreamReader(File, System.Text.Encoding.GetEncoding(932))
        While PageRangeFileReader.EndOfStream = False
            LineString = PageRangeFileReader.ReadLine
            ' The EndOfStream check skips a marker on the last line that has no value after it.
            ' For example, the lines "PageRange" and "1-3" yield "1-3".
            If LineString = "PageRange" AndAlso PageRangeFileReader.EndOfStream = False Then
                PageRange = PageRangeFileReader.ReadLine
                Exit While
            End If
        End While
        PageRangeFileReader.Close()
        ' An empty result means no marker with a value was found, or the value line itself was
        ' blank.
        If PageRange = "" Then
            MsgBox("●●●エラー●●●ページ範囲指定ファイルではありません。")
            System.Windows.Forms.Application.Exit()
        End If

        Return PageRange
    End Function

    Private Sub TextBoxPageRangeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxPageRange.TextChanged
    End Sub

    Private Sub rbAllPageChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAllPage.CheckedChanged
        ' The range text box is only editable while the range option is selected.
        Label2.Enabled = False
        TextBoxPageRange.Enabled = False
    End Sub

    Private Sub rbPageRangeChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPageRange.CheckedChanged
        Label2.Enabled = True
        TextBoxPageRange.Enabled = True
    End Sub

    Private Sub btnOKClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        EndAfterOK()
    End Sub

    Private Sub btnCancelClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        EndAfterCancel()
    End Sub

    Private Sub Form1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Enter and Escape act the same as the OK and Cancel buttons.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            EndAfterOK()
        ElseIf e.KeyCode = Windows.Forms.Keys.Escape Then
            EndAfterCancel()
        End If
    End Sub

    Private Sub EndAfterOK()
        Dim PageRange As String

        If rbAllPage.Checked = True Then
            PageRange = "ALL"
        Else
            PageRange = TextBoxPageRange.Text
            ' A blank range is saved as "ALL", so the file never holds an empty value that
            ' GetPageRange would reject on the next run.
            If PageRange = "" Then
                PageRange = "ALL"
            End If
        End If

        WritePageRange(FilePath, PageRange)
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Sub EndAfterCancel()
        ' Cancel exits without writing, leaving any existing file as it was.
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Sub WritePageRange(ByVal File As String, ByVal PageRange As String)
        Dim PageRangeFileWriter As System.IO.StreamWriter

        'ファイルに書き出し
        PageRangeFileWriter = New System.IO.StreamWriter(File, False, System.Text.Encoding.GetEncoding(932))
        PageRangeFileWriter.WriteLine("PageRange")
        PageRangeFileWriter.WriteLine(PageRange)
        PageRangeFileWriter.Close()
    End Sub
End Class

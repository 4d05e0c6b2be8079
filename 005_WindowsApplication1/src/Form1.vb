Public Class Form1

    Private Sub FormShown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        On Error Resume Next

        Dim arg() As String
        arg = System.Environment.GetCommandLineArgs

        Dim LogFile As String
        Dim StartUpPoint As String
        Dim EndPoint As String

        If UBound(arg) < 4 Then
            MsgBox("●●●エラー●●●引数にログファイルのフルパスを指定してください。")
            End
        End If

        LogFile = arg(1)
        StartUpPoint = arg(2)
        EndPoint = arg(3)

        Me.Text = arg(4)

        Dim fs
        Do While (True)
            fs = CreateObject("Scripting.FileSystemObject")
            If fs.FileExists(LogFile) = True Then
                System.Threading.Thread.Sleep(500)
                RichTextBoxLog.AppendText(GetLog(LogFile))
                RichTextBoxLog.ScrollToCaret()
            End If
            ' This handler never returns, so this pumps the message loop; without it the window would not
            ' paint or respond.
            Application.DoEvents()
            System.Threading.Thread.Sleep(500)
        Loop

        Application.Exit()

    End Sub


    Private Function GetLog(ByVal File As String) As String
        On Error Resume Next

        Dim Retry As Integer
        Dim FileStr As String

        FileStr = ""
        GetLog = ""

        Dim stReader As System.IO.StreamReader

        ' Up to 11 open attempts, 100 ms apart; if all fail, an empty string is returned and the
        ' file is left for the next round.
        For Retry = 0 To 10
            ' Code page 932 is Shift_JIS.
            ' Shared for delete but not for write, so the file is deleted before anything more is appended.
            stReader = New System.IO.StreamReader(New System.IO.FileStream(File, System.IO.FileMode.Open, System.IO.FileAccess.Read, System.IO.FileShare.Read Or System.IO.FileShare.Delete), System.Text.Encoding.GetEncoding(932))
            If Err.Number = 0 Then
                Do While Not stReader.EndOfStream
                    ' ReadLine strips line endings, so every line, including the last, gets CRLF.
                    FileStr = FileStr & stReader.ReadLine & ControlChars.CrLf
                Loop
                My.Computer.FileSystem.DeleteFile(File)
                stReader.Close()
                GetLog = FileStr
                Exit Function
            End If
            Err.Clear()
            System.Threading.Thread.Sleep(100)
        Next
        Return GetLog
    End Function

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Cancels every close request.
        e.Cancel = True
    End Sub
End Class

' Shows a dialog for editing a Shift-JIS INI-style settings file. The file path and window title
' come from the command line. On load, eleven values are read from the PageInfo, RecordInfo and
' ImageInfo sections into text boxes, one key at a time through Get_INI_String_2. OK or Enter
' rewrites the whole file from the text boxes and then exits. Cancel or Escape exits without
' writing.
Imports System.IO
Imports System.Text

Public Class Form1
    
    ''' <summary>
    ''' Holds the settings file path from the command line; it is both the file that is read and the
    ''' file that is overwritten.
    ''' </summary>
    Private G_FilePath As String
    ''' <summary>
    ''' While True, the next key release is ignored and the flag is cleared, so that keystroke
    ''' closes nothing.
    ''' </summary>
    Private G_JustAfterErrorDialog As Boolean = False
    '
    Private Sub Form1Loaded(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cmds As String()
        Cmds = System.Environment.GetCommandLineArgs()
        ' Element 0 of GetCommandLineArgs is the program itself, so the path and the title need at
        ' least three elements.
        If UBound(Cmds) < 2 Then
            MsgBox("●●●エラー●●●引数が足りません。")
            Application.Exit()
        Else
            G_FilePath = Cmds(1)
            Me.Text = Cmds(2)           'フォームのタイトル
            '
            TextBoxStartPage.Text = Get_INI_String_2(G_FilePath, "StartPage", "PageInfo")
            TextBoxEndPage.Text = Get_INI_String_2(G_FilePath, "EndPage", "PageInfo")
            TextBoxStartRecord.Text = Get_INI_String_2(G_FilePath, "StartRecord", "RecordInfo")
            TextBoxEndRecord.Text = Get_INI_String_2(G_FilePath, "EndRecord", "RecordInfo")
            TextBoxTop.Text = Get_INI_String_2(G_FilePath, "Top", "ImageInfo")
            TextBoxLeft.Text = Get_INI_String_2(G_FilePath, "Left", "ImageInfo")
            TextBoxBottom.Text = Get_INI_String_2(G_FilePath, "Bottom", "ImageInfo")
            TextBoxRight.Text = Get_INI_String_2(G_FilePath, "Right", "ImageInfo")
            TextBoxZoom.Text = Get_INI_String_2(G_FilePath, "Zoom", "ImageInfo")
            TextBoxCompRate.Text = Get_INI_String_2(G_FilePath, "CompRate", "ImageInfo")
            TextBoxReso.Text = Get_INI_String_2(G_FilePath, "Reso", "ImageInfo")
        End If
        ' Lets the form's KeyUp see Enter and Escape even while a text box has focus.
        Me.KeyPreview = True
    End Sub
    '
    Private Sub btnOKClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        EndAfterOK()
    End Sub
    '
    Private Sub btnCancelClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        EndAfterCancel()
    End Sub
    '
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Acting on key release means Enter or Escape closes the form only once the key is let go.
        If G_JustAfterErrorDialog = False Then
            If e.KeyCode = Keys.Enter Then
                EndAfterOK()
            ElseIf e.KeyCode = Keys.Escape Then
                EndAfterCancel()
            End If
        Else
            G_JustAfterErrorDialog = False
        End If
    End Sub
    '
    Private Sub EndAfterOK()
        ' The file must be written before exit, since the text box values are lost afterwards.
        WriteSetupFile(G_FilePath)
        Application.Exit()
    End Sub
    '
    Private Sub EndAfterCancel()
        Application.Exit()
    End Sub
    '
    'ファイル書込
    Private Sub WriteSetupFile(ByVal File As String)
        Dim objStreamWriter As StreamWriter
        '最後の引数が True だと追加、False だと上書き。
        '文字コードはシフトJISを指定（932）とすること。その他、UTF-8だと指定は（65001）、Unicodeだと（1200）
        objStreamWriter = New StreamWriter(File, False, System.Text.Encoding.GetEncoding(932))
        ' The file is truncated and rebuilt with only these three sections, so other keys,
        ' sections or comment lines in it are lost; text box contents are written as typed,
        ' unchecked.
        objStreamWriter.WriteLine("[PageInfo]")
        objStreamWriter.WriteLine("StartPage=" & TextBoxStartPage.Text)
        objStreamWriter.WriteLine("EndPage=" & TextBoxEndPage.Text)
        objStreamWriter.WriteLine("[RecordInfo]")
        objStreamWriter.WriteLine("StartRecord=" & TextBoxStartRecord.Text)
        objStreamWriter.WriteLine("EndRecord=" & TextBoxEndRecord.Text)
        objStreamWriter.WriteLine("[ImageInfo]")
        objStreamWriter.WriteLine("Top=" & TextBoxTop.Text)
        objStreamWriter.WriteLine("Left=" & TextBoxLeft.Text)
        objStreamWriter.WriteLine("Bottom=" & TextBoxBottom.Text)
        objStreamWriter.WriteLine("Right=" & TextBoxRight.Text)
        objStreamWriter.WriteLine("Zoom=" & TextBoxZoom.Text)
        objStreamWriter.WriteLine("CompRate=" & TextBoxCompRate.Text)
        objStreamWriter.WriteLine("Reso=" & TextBoxReso.Text)
        objStreamWriter.Close()
    End Sub
    '
    Private Function Get_INI_String_2(ByVal FilePath As String, ByVal KeyWord As String, ByVal CategoryWord As String)
        'KeyWord の値を返す。該当キーワードが見つからない場合は空文字列を返す
        '
        Dim LineStr, ReturnStr, CharX As String
        Dim ScanMode, j, StrLen, EqualPos As Integer
        Dim SR As System.IO.StreamReader
        '
        ReturnStr = ""
        ' A missing file yields an empty string rather than an exception from the reader.
        If My.Computer.FileSystem.FileExists(FilePath) = False Then
            '●●●●●●●●●●●●●●●●●●●●●●●●●●●●●●●●
            Get_INI_String_2 = ""
            Exit Function
            '●●●●●●●●●●●●●●●●●●●●●●●●●●●●●●●●
        End If
        ScanMode = 0
        SR = New StreamReader(FilePath, System.Text.Encoding.GetEncoding(932))
        Do Until SR.EndOfStream
            LineStr = SR.ReadLine
            '
            CharX = Mid(LineStr, 1, 1)              'コメントスキップ
            ' Lines starting with any of these six characters count as comments; an empty line
            ' gives an empty CharX and goes on to the checks below.
            If CharX = ";" Or CharX = "#" Or CharX = "'" Or CharX = "$" Or CharX = "%" Or CharX = "&" Then GoTo nextLoop
            '
            If InStr(LineStr, "[") = 1 Then         'カテゴリースキップ
                If ScanMode = 0 Then                'キーワードスキャンモード中でない場合：まだカテゴリが特定されていない場合
                    ' The name must start right after "["; for "[PageInfo]" it is found at 2, "]"
                    ' at 10, and 10 - 2 = 8 = Len("PageInfo"), while "[PageInfoX]" fails because
                    ' "]" is at 11.
                    If InStr(LineStr, CategoryWord) = 2 Then
                        If Len(CategoryWord) = (InStr(LineStr, "]") - 2) Then   'カテゴリ名の長さが正しいことの確認
                            ScanMode = 1                                        'キーワードスキャンモード
                        End If
                    End If
                    GoTo nextLoop                   '次のループへ
                Else                                'すでにキーワードスキャンモード中の場合は別のカテゴリが始まった。
                    ' Once the wanted section has started, the next header ends the search, so a
                    ' key in a later section of the same name is never seen.
                    Exit Do                         'ループから抜けて、該当キーワードが見つからない場合は空文字列を返す。
                End If
            End If
            '
            If ScanMode = 1 Then                    'キーワードスキャンモード中
                ' Keys before the matching header are ignored because ScanMode is still 0. A
                ' prefix match such as "StartPageX" for "StartPage" passes here and is rejected by
                ' the length check below.
                If InStr(LineStr, KeyWord) = 1 Then        'キーワードを発見した場合
                    'キーワードの=が見つからない場合は無視し、次のLoopへ
                    EqualPos = InStr(LineStr, "=")
                    If EqualPos <> 0 Then
                        'キーワード左スペースを読み飛ばし
                        j = 1
                        ' Steps left past spaces before "=". For "Zoom = 10", EqualPos = 6 and the
                        ' loop stops at j = 2, so EqualPos - j = 4 = Len("Zoom").
                        Do Until 1 > (EqualPos - j)
                            If Mid(LineStr, EqualPos - j, 1) <> " " Then Exit Do
                            j = j + 1
                        Loop
                        'キーワードの長さが正しいことを確認
                        If Len(KeyWord) = EqualPos - j Then        'キーワードの長さが正しい場合
                            StrLen = Len(LineStr)
                            'キーワード右スペースを読み飛ばし
                            j = 1
                            Do Until (EqualPos + j) > StrLen
                                If Mid(LineStr, EqualPos + j, 1) <> " " Then Exit Do
                                j = j + 1
                            Loop
                            '
                            StrLen = StrLen - EqualPos - j + 1
                            ' For "Zoom=", StrLen is 5 and EqualPos 5, so 5 - 5 - 1 + 1 = -1...
                            ' the value is empty, the loop ends and "" is returned.
                            If StrLen <= 0 Then
                                Exit Do
                            End If
                            ' For "Zoom = 10 ", EqualPos is 6, j stops at 2, StrLen = 10 - 6 - 2 +
                            ' 1 = 3, giving "10 "; trailing spaces are kept.
                            ReturnStr = Mid(LineStr, EqualPos + j, StrLen)
                            Exit Do                       '該当ワードが見つかりました。
                        End If
                    End If
                End If
            End If
nextLoop:
        Loop
        SR.Close()
        ' Empty unless the key was found with a non-empty value inside the named section.
        Get_INI_String_2 = ReturnStr
    End Function
End Class

''' <summary>
''' The form edits the settings file named by the first command-line argument. On load it reads the
''' Body, Box and Table keys of the [TextInfo] section into three check boxes, and OK (button or
''' Enter) rewrites the file with those values as on/off and exits. Cancel (button or Escape) exits
''' without writing. G_ExitCode starts as "1", becomes "0" only on OK, and the FormClosing handler
''' copies it into the process exit code.
''' </summary>
Public Class Form1

    Private G_FilePath As String

    Private Const ConstOK = "0"
    Private Const ConstError = "1"
    ''' <summary>
    ''' Starting at ConstError means every way out except OK, including closing the window or giving
    ''' no argument, reports 1.
    ''' </summary>
    Private G_ExitCode As String = ConstError

    Private Sub Form1Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim PathName() As String
        PathName = System.Environment.GetCommandLineArgs

        ' GetCommandLineArgs puts the executable path at index 0, so an upper bound below 1 means
        ' no file argument was passed.
        If UBound(PathName) < 1 Then
            MsgBox("●●●エラー●●●引数を指定してください。")
            Application.Exit()
        Else
            ' //パスをグローバル変数に
            G_FilePath = PathName(1)

            ' //フォームのタイトルバーを設定
            Me.Text = "B2StructText - [" & CreateObject("Scripting.FileSystemObject").GetFileName(G_FilePath) & "]"

            ' //ファイルから設定を読み込む
            GetSetUpFromFile()
        End If

        ' // キーボードを拾えるようにする
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' Only the exact text "on" checks a box; a missing file, section or key yields "" and leaves
    ''' it unchecked. Note the call passes the key first and the section second.
    ''' </summary>
    Private Sub GetSetUpFromFile()

        ' //本文
        If Get_INI_String_2(G_FilePath, "Body", "TextInfo") = "on" Then
            Me.CBHonbun.Checked = True
        Else
            Me.CBHonbun.Checked = False
        End If

        ' //テキストボックス
        If Get_INI_String_2(G_FilePath, "Box", "TextInfo") = "on" Then
            Me.CBTextBox.Checked = True
        Else
            Me.CBTextBox.Checked = False
        End If

        ' //表
        If Get_INI_String_2(G_FilePath, "Table", "TextInfo") = "on" Then
            Me.CBTable.Checked = True
        Else
            Me.CBTable.Checked = False
        End If
    End Sub

    Private Sub BtnOKClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        EndAfterOK()
    End Sub

    Private Sub BtnCancelClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        EndAfterCancel()
    End Sub

    Private Sub Form1KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' KeyPreview, set in Form1Load, lets Enter and Escape reach this handler even while a
        ' check box or button has focus.
        If e.KeyCode = Keys.Enter Then
            EndAfterOK()
        ElseIf e.KeyCode = Keys.Escape Then
            EndAfterCancel()
        End If
    End Sub

    Private Sub EndAfterOK()

        ' //ファイルに書き込んで終わる
        Dim FileWriter As New System.IO.StreamWriter(G_FilePath, False, System.Text.Encoding.GetEncoding(932))

        ' The file has already been truncated, so when the group box is disabled it is left empty
        ' while the exit code still becomes 0.
        If Me.GBStructText.Enabled = True Then
            FileWriter.WriteLine("[TextInfo]")
            Dim WriteOneLine As String

            WriteOneLine = "Body="
            If Me.CBHonbun.Checked = True Then
                FileWriter.WriteLine(WriteOneLine & "on")
            Else
                FileWriter.WriteLine(WriteOneLine & "off")
            End If

            WriteOneLine = "Box="
            If Me.CBTextBox.Checked = True Then
                FileWriter.WriteLine(WriteOneLine & "on")
            Else
                FileWriter.WriteLine(WriteOneLine & "off")
            End If

            WriteOneLine = "Table="
            If Me.CBTable.Checked = True Then
                FileWriter.WriteLine(WriteOneLine & "on")
            Else
                FileWriter.WriteLine(WriteOneLine & "off")
            End If
        End If

        FileWriter.Close()

        G_ExitCode = ConstOK

        Application.Exit()

    End Sub


    Private Sub EndAfterCancel()
        G_ExitCode = ConstError
        Application.Exit()
    End Sub


    Private Sub Form1Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CInt turns "0" or "1" into the integer exit code the calling process sees.
        System.Environment.ExitCode = CInt(G_ExitCode)
    End Sub

    ' // Subroutine for Reading Information of INI-File & parameters
    Private Function Get_INI_String_2(ByVal FilePath As String, ByVal KeyWord As String, ByVal CategoryWord As String)

        Dim TempString As String
        Dim WorkString As String = ""
        Dim TempWord As String
        Dim CategoryFound As Integer

        ' A missing file returns "" before any reader is opened; otherwise the file is scanned
        ' line by line until the key is found or the section ends.
        If My.Computer.FileSystem.FileExists(FilePath) = False Then
            Get_INI_String_2 = ""
            Exit Function
        End If

        CategoryFound = 0
        Dim FileReader As New System.IO.StreamReader(FilePath, System.Text.Encoding.GetEncoding(932))

        Do While Not FileReader.EndOfStream
            TempString = FileReader.ReadLine
            TempWord = Mid(TempString, 1, 1)
            ' Lines starting with any of these six characters are skipped, even inside the wanted
            ' section.
            If TempWord = ";" Or TempWord = "#" Or TempWord = "'" Or TempWord = "$" Or TempWord = "%" Or TempWord = "&" Then
            Else
                If InStr(TempString, "[", CompareMethod.Binary) = 1 Then
                    If CategoryFound = 0 Then
                        ' A header matches only if the section name starts at column 2 and the
                        ' first "]" lies right after it: "[TextInfo]" has "]" at 10, and 10 - 2 =
                        ' 8 = Len("TextInfo"), while "[TextInfoX]" gives 9 and is rejected.
                        If InStr(TempString, CategoryWord, CompareMethod.Binary) <> 2 Then
                        ElseIf Len(CategoryWord) = InStr(TempString, "]", CompareMethod.Binary) - 2 Then
                            CategoryFound = 1
                        End If
                    Else
                        ' The first header after the matching section ends the search, so a key
                        ' under a later section is never read.
                        If CategoryFound = 1 Then
                            Exit Do
                        End If
                    End If
                Else
                    If CategoryFound = 1 Then
                        If InStr(TempString, KeyWord, CompareMethod.Binary) = 1 Then
                            Dim EqualPosition As Integer
                            Dim TempNum As Integer
                            Dim TempLen As Integer
                            EqualPosition = InStr(TempString, "=", CompareMethod.Binary)
                            If EqualPosition Then
                                TempNum = 1
SkipSpacesBeforeEqual:
                                ' This walks left from "=" over spaces: in "Body  =on" the "=" is
                                ' at 7 and TempNum stops at 3, so 7 - 3 = 4 = Len("Body");
                                ' "Bodyx=on" gives 6 - 1 = 5 and is rejected without ending the
                                ' scan.
                                If 1 <= EqualPosition - TempNum Then
                                    If Mid(TempString, EqualPosition - TempNum, 1) <> " " Then
                                    Else
                                        TempNum = TempNum + 1
                                        GoTo SkipSpacesBeforeEqual
                                    End If
                                End If
                                If Len(KeyWord) = EqualPosition - TempNum Then
                                    TempLen = Len(TempString)
                                    TempNum = 1
SkipSpacesAfterEqual:
                                    ' This skips spaces after "=": for "Body= on", the length is 8
                                    ' and TempNum stops at 2, so TempLen = 8 - 5 - 2 + 1 = 1 + 1 =
                                    ' 2 and the value is "on". For "Body=" TempLen is 0, so the
                                    ' result stays "". Trailing spaces are kept.
                                    If EqualPosition + TempNum <= TempLen Then
                                        If Mid(TempString, EqualPosition + TempNum, 1) <> " " Then
                                        Else
                                            TempNum = TempNum + 1
                                            GoTo SkipSpacesAfterEqual
                                        End If
                                    End If
                                    TempLen = TempLen - EqualPosition - TempNum + 1
                                    If 0 < TempLen Then
                                        WorkString = Mid(TempString, EqualPosition + TempNum, TempLen)
                                    End If
                                    ' The first line that matches the key ends the search, so any
                                    ' later duplicate of it is ignored.
                                    Exit Do
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Loop
        FileReader.Close()
        Get_INI_String_2 = WorkString
    End Function

End Class

' Shows a dialog that reads a saved printer name and three record values from an INI-style
' settings file named on the command line. It lets the user pick from the printers that the WMI
' Win32_Printer query lists, and rewrites the file on OK. The Load handler takes the file path
' from the first argument and the window title from the second. OK, Enter, Cancel and Escape all
' lead to EndAfterOK or EndAfterCancel, and only EndAfterOK writes the file, after checking that
' the chosen name matches a listed printer. EndAfterOK and the key handlers share
' G_JustAfterErrorDialog, and the file is read and written in code page 932.
Option Explicit On
Imports System.IO
Imports System.Text

Public Class Form1

    '---------------------------------------------------------------------------
    Private G_FilePath As String
    Private G_JustAfterErrorDialog As Boolean = False

    '---------------------------------------------------------------------------
    '  起動時処理
    '---------------------------------------------------------------------------
    Private Sub Form1Loaded(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim wmi As Object
        ' The printer list is queried here only to fill the combo box; EndAfterOK runs the query
        ' again, so its check uses the printers present at that moment.
        wmi = GetObject("winmgmts:")
        Dim printerList As Object = wmi.ExecQuery("select * from Win32_Printer")
        Dim printerInfo As Object

        ' 引数のチェック
        Dim argvs() As String
        argvs = Environment.GetCommandLineArgs()
        ' GetCommandLineArgs puts the program path at index 0, so two user arguments give UBound
        ' 2; with fewer, the message is shown and nothing else in Load runs.
        If UBound(argvs) < 2 Then
            MsgBox("●●●エラー●●●引数が足りません。")
            Application.Exit()
        Else
            G_FilePath = argvs(1)
            Me.Text = argvs(2)

            Dim defaultPrinter As String
            ' A missing file, section or key yields an empty string, so no printer is then
            ' preselected.
            defaultPrinter = Get_INI_String_2(G_FilePath, "PrinterName", "PrinterInfo") '前回のプリンター名 

            TextBoxStartRecord.Text = Get_INI_String_2(G_FilePath, "StartRecord", "RecordInfo")
            TextBoxEndRecord.Text = Get_INI_String_2(G_FilePath, "EndRecord", "RecordInfo")
            TextBoxUnitRecord.Text = Get_INI_String_2(G_FilePath, "UnitRecord", "RecordInfo")


            ' The prompt text stays only when no listed printer equals the saved name; it is not a
            ' printer name, so pressing OK with it fails the check in EndAfterOK.
            ComboBoxPrinter.Text = "プリンタを選択してください"
            For Each printerInfo In printerList
                ComboBoxPrinter.Items.Add(printerInfo.Name)
                If defaultPrinter = printerInfo.Name Then
                    ComboBoxPrinter.Text = printerInfo.Name
                End If
            Next
        End If

        ' KeyPreview makes the form's KeyDown and KeyUp fire while focus is in a text box or the
        ' combo box, so Enter and Escape work from any control.
        Me.KeyPreview = True

    End Sub

    '---------------------------------------------------------------------------
    '  ＯＫボタン押下
    '---------------------------------------------------------------------------
    Private Sub btnOKClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        EndAfterOK()
    End Sub

    '---------------------------------------------------------------------------
    '  キャンセルボタン押下
    '---------------------------------------------------------------------------
    Private Sub btnCancelClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        EndAfterCancel()
    End Sub

    '---------------------------------------------------------------------------
    '  キー押下
    '---------------------------------------------------------------------------
    Private Sub Form1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' While the flag is set, the KeyUp is swallowed and the flag cleared, so only that one key
        ' release is ignored.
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

    ' A key that goes down on this form did not close the error box, so its KeyUp counts, also
    ' after that box was closed with the mouse.
    Private Sub Form1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        G_JustAfterErrorDialog = False
    End Sub

    '---------------------------------------------------------------------------
    '  ＯＫボタン押下・Enterキー押下・Escapeキー押下の後処理
    '---------------------------------------------------------------------------
    Private Sub EndAfterOK()
        Dim wmi As Object
        wmi = GetObject("winmgmts:")
        Dim printerList As Object = wmi.ExecQuery("select * from Win32_Printer")
        Dim printerInfo As Object

        Dim existPrinter As Boolean
        existPrinter = False

        ' The typed or selected text must equal a printer name exactly; a partial name does not
        ' count.
        For Each printerInfo In printerList
            If printerInfo.Name = ComboBoxPrinter.Text Then
                existPrinter = True
            End If
        Next

        If existPrinter = False Then
            MsgBox("●●●エラー●●●無効なプリンタ名です。")
            ' Makes the next KeyUp be ignored unless its key goes down on this form, so the Enter
            ' that closes the error box does not rerun this check at once.
            G_JustAfterErrorDialog = True
            Exit Sub
        End If

        ' Reached only after the printer check passes, so a rejected name is never saved.
        WriteSetupFile(G_FilePath)
        
        Application.Exit()

    End Sub

    '---------------------------------------------------------------------------
    '  キャンセルボタン押下・Escapeキー押下の後処理
    '---------------------------------------------------------------------------
    Private Sub EndAfterCancel()

        Application.Exit()

    End Sub

    '---------------------------------------------------------------------------
    '  設定ファイル作成
    '---------------------------------------------------------------------------
    Private Sub WriteSetupFile(ByVal File As String)

        ' Append is False, so the file is rewritten from scratch and any other sections or keys it
        ' held are lost.
        Dim cFw As New StreamWriter(File, False, Encoding.GetEncoding(932))

        cFw.WriteLine("[PrinterInfo]")
        cFw.WriteLine("PrinterName=" & ComboBoxPrinter.Text) ' プリンター名 
        cFw.WriteLine("[RecordInfo]")
        cFw.WriteLine("StartRecord=" & TextBoxStartRecord.Text) ' 開始レコード
        cFw.WriteLine("EndRecord=" & TextBoxEndRecord.Text) ' 終了レコード
        cFw.WriteLine("UnitRecord=" & TextBoxUnitRecord.Text) ' 単位レコード

        cFw.Close()

    End Sub

    '---------------------------------------------------------------------------
    '  設定値取得
    '---------------------------------------------------------------------------
    Private Function Get_INI_String_2(ByVal FilePath As String, ByVal KeyWord As String, ByVal CategoryWord As String) As Object

        ' Declared as Object, but only strings are ever assigned; the empty string is returned for
        ' a missing file, section or key, or an empty value.
        Get_INI_String_2 = "" ' 返却値

        If My.Computer.FileSystem.FileExists(FilePath) = False Then
            Exit Function
        End If

        Dim firstChar As String
        Dim EqualPos As Integer
        Dim ValueOffset As Integer
        Dim KeyOffset As Integer
        Dim LineLen As Integer
        Dim ValueLen As Integer
        ' 0 while looking for the section header, 1 once inside the matching section.
        Dim FoundFlg As Integer = 0

        Dim InputRec As String

        Dim cFReader As New StreamReader(FilePath, Encoding.GetEncoding(932))

        While Not cFReader.EndOfStream

            InputRec = cFReader.ReadLine

            ' An empty line gives an empty first character, so it is neither a comment nor a
            ' header and matches no key.
            firstChar = Mid(InputRec, 1, 1)

            ' コメント行
            If firstChar = ";" Or firstChar = "#" Or firstChar = "'" Or firstChar = "$" Or firstChar = "%" Or firstChar = "&" Then
                GoTo CONTINUE_WHILE
            End If

            ' レコードがカテゴリ名か？
            If InStr(InputRec, "[") = 1 Then
                ' 該当カテゴリならばフラグをたてる
                If FoundFlg = 0 Then
                    ' カテゴリ検索中
                    If InStr(InputRec, CategoryWord) = 2 Then
                        '  入力パラメーターのカテゴリ名検出
                        If Len(CategoryWord) = InStr(InputRec, "]") - 2 Then
                            ' The name must start right after "[" and end right before "]". For
                            ' "[RecordInfo]", InStr gives 2, "]" is at 12, and 12-2=10 equals
                            ' Len("RecordInfo"); "[RecordInfoX]" fails because "]" is at 13.
                            FoundFlg = 1
                        End If
                    End If
                    ' Other section headers seen while still searching are skipped.
                    GoTo CONTINUE_WHILE
                ElseIf FoundFlg = 1 Then
                    ' カテゴリは存在するがキーが無かった
                    GoTo STOP_WHILE
                End If
                GoTo CONTINUE_WHILE
            End If

            ' レコードが該当カテゴリ配下か？
            If FoundFlg = 1 Then
                ' キーワード検索中
                If InStr(InputRec, KeyWord) = 1 Then
                    ' キーワード検出
                    EqualPos = InStr(InputRec, "=")
                    ' A line that starts with the key but has no "=" is ignored.
                    If EqualPos <> 0 Then

                        KeyOffset = 1
                        ' Steps left from the "=" over spaces until the first non-space, so
                        ' EqualPos-KeyOffset is the column where the key text ends.
                        While 1 <= EqualPos - KeyOffset
                            If Mid(InputRec, EqualPos - KeyOffset, 1) <> " " Then
                                GoTo EXIT_WHILE1
                            End If
                            KeyOffset = KeyOffset + 1
                        End While
EXIT_WHILE1:
                        ' Rejects keys that only start with KeyWord. For "StartRecord = 5",
                        ' EqualPos=13, position 12 is a space, 11 is "d", so KeyOffset=2 and
                        ' 13-2=11 matches Len("StartRecord").
                        If Len(KeyWord) = (EqualPos - KeyOffset) Then

                            LineLen = Len(InputRec)
                            ValueOffset = 1
                            ' If only spaces follow the "=", ValueOffset ends at
                            ' LineLen-EqualPos+1, which makes ValueLen 0.
                            While (EqualPos + ValueOffset) <= LineLen
                                If Mid(InputRec, EqualPos + ValueOffset, 1) <> " " Then
                                    GoTo EXIT_WHILE2
                                End If
                                ValueOffset = ValueOffset + 1
                            End While
EXIT_WHILE2:
                            ' Value length after the "=" and its leading spaces. For "StartRecord
                            ' = 5", EqualPos=13, ValueOffset=2 and LineLen=15, so
                            ' ValueLen=(15-13)-2+1=1 and the value is "5". Trailing spaces are kept.
                            ValueLen = ((LineLen - EqualPos) - ValueOffset) + 1 ' キー値の長さ
                            ' An empty value leaves the result as the empty string and ends the
                            ' search.
                            If ValueLen <= 0 Then
                                Exit While
                            End If

                            ' キー値を返す
                            Get_INI_String_2 = Mid(InputRec, EqualPos + ValueOffset, ValueLen)
                            ' The first matching key in the section wins; later duplicates are
                            ' never read.
                            Exit While
                        End If
                    End If
                End If
            End If
CONTINUE_WHILE:
        End While

' Also reached when another header follows the matching section, so a key with the same name in a
' later section is not picked up.
STOP_WHILE:
        cFReader.Close()

        Exit Function

    End Function
End Class

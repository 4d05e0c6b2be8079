''' <summary>
''' Shows a settings dialog driven by four command-line arguments: a settings file, a B2 file, a
''' section-list program and the section-list file it writes. On load the controls are filled from
''' the settings file through Get_INI_String_2. The import button runs the program synchronously
''' and, if it succeeds, loads the section list into the section combo box. OK or Enter rewrites the
''' whole settings file and leaves with exit code 0. Cancel or Escape leaves the file untouched and
''' exits with 1. Both paths end in FormClosing, which passes G_ExitCode to the process exit code.
''' </summary>
Public Class Form1

    Private G_FilePath As String   '設定ファイルのパス
    Private G_B2FilePath As String  'B2ファイルのパス
    Private G_B2SectionListFilePath As String   'B2Xml出力で作成するセクション一覧ファイルのパス
    Private G_GetB2SectionProgPath As String    'セクション一覧ファイルを出力するプログラムのパス
    ''' <summary>
    ''' Set for the whole synchronous run in BtnGetSectionClicked, so a second click that arrives
    ''' during the run returns at once.
    ''' </summary>
    Private G_IsBusyGetSection As Boolean = False  '「取込」ボタン連続してクリックされた場合に一つ目のイベントを処理中か判断する
    Private Const ConstOK As String = "0"
    Private Const ConstError As String = "1"
    ''' <summary>
    ''' Starts as the error code, so any close other than through EndAfterOK, such as the window's
    ''' close box, reports "1".
    ''' </summary>
    Private G_ExitCode As String = ConstError

    '---------------------------------ループ----------------------------------
    'フォームロード
    Private Sub Form1Loaded(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim aArgs As String()   '起動時引数

        ' Index 0 holds the program's own path, so the four user arguments sit at indices 1 to 4.
        aArgs = System.Environment.GetCommandLineArgs()

        'コマンドライン引数の数でエラーチェック
        If UBound(aArgs) < 4 Then
            MsgBox("●●●エラー●●●引数を指定してください。")
            Application.Exit()
        Else
            '設定ファイルのパスを代入
            G_FilePath = aArgs(1)

            'タイトルに設定ファイル名を入れる
            Me.Text = "GetB2Section - [" & CreateObject("Scripting.FileSystemObject").GetFileName(G_FilePath) & "]"

            'B2ファイルパス取得
            G_B2FilePath = aArgs(2)
            ' Only shown here; the value actually passed to the section-list program is
            ' G_B2SectionListFilePath's sibling G_B2FilePath, not this text box.
            TBB2FilePath.Text = G_B2FilePath

            'G_GetB2SectionProgPathのパス取得
            G_GetB2SectionProgPath = aArgs(3)

            'セクションリストのパス取得
            G_B2SectionListFilePath = aArgs(4)

            '設定ファイルの前回値取得
            GetSetUpFromFile()
        End If

        ' Enter and Escape reach Form1_KeyDown whatever control has focus.
        KeyPreview = True

    End Sub
    '前回値取得
    Private Sub GetSetUpFromFile()
        'セクション
        CBSection.Text = Get_INI_String_2(G_FilePath, "Section", "SectionInfo")
        ' Stays disabled until an import succeeds, but it still shows the saved section so OK
        ' writes it back unchanged.
        CBSection.Enabled = False
        '変換テーブル１
        If Get_INI_String_2(G_FilePath, "check", "TableInfo1") = "on" Then
            'テーブル使用
            CBTable1.Checked = True
            TBTable1.Enabled = True
            BtnTable1.Enabled = True
        Else
            'テーブル未使用
            CBTable1.Checked = False
            TBTable1.Enabled = False
            BtnTable1.Enabled = False
        End If
        TBTable1.Text = Get_INI_String_2(G_FilePath, "Path", "TableInfo1")
        ' Presetting FileName makes the file dialog open on the previously chosen file.
        Table1Dialog.FileName = TBTable1.Text   '前回値を表示
        '変換テーブル２
        If Get_INI_String_2(G_FilePath, "check", "TableInfo2") = "on" Then
            'テーブル使用
            CBTable2.Checked = True
            TBTable2.Enabled = True
            BtnTable2.Enabled = True
        Else
            'テーブル未使用
            CBTable2.Checked = False
            TBTable2.Enabled = False
            BtnTable2.Enabled = False
        End If
        TBTable2.Text = Get_INI_String_2(G_FilePath, "Path", "TableInfo2")
        Table2Dialog.FileName = TBTable2.Text   '前回値を表示
        'DTD
        If Get_INI_String_2(G_FilePath, "check", "DTDInfo") = "on" Then
            'テーブル使用
            CBDTD.Checked = True
            TBDTD.Enabled = True
            BtnDTD.Enabled = True
        Else
            'テーブル未使用
            CBDTD.Checked = False
            TBDTD.Enabled = False
            BtnDTD.Enabled = False
        End If
        TBDTD.Text = Get_INI_String_2(G_FilePath, "Path", "DTDInfo")
        DTDDialog.FileName = TBDTD.Text   '前回値を表示
        'フィルター
        If Get_INI_String_2(G_FilePath, "check", "FilterInfo") = "on" Then
            'テーブル使用
            CBFilter.Checked = True
            TBFilter.Enabled = True
            BtnFilter.Enabled = True
        Else
            'テーブル未使用
            CBFilter.Checked = False
            TBFilter.Enabled = False
            BtnFilter.Enabled = False
        End If
        TBFilter.Text = Get_INI_String_2(G_FilePath, "Path", "FilterInfo")
        FilterDialog.FileName = TBFilter.Text   '前回値を表示
        'コード
        CBCode.Text = Get_INI_String_2(G_FilePath, "Code", "CodeInfo")
        ' An empty value, which includes a missing settings file or key, falls back to ANSI.
        If CBCode.Text = "" Then
            CBCode.Text = "ANSI"
        End If
        CBCode.Enabled = True
        ' The items are added only here, and this method runs once from the load handler, so the
        ' list holds no duplicates.
        CBCode.Items.Add("ANSI")
        CBCode.Items.Add("Unicode")

    End Sub
    '取込クリック時
    Private Sub BtnGetSectionClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGetSection.Click
        ' Run returns an Integer exit code; storing it in a String lets it compare with ConstOK
        ' "0".
        Dim WshShellRunError As String   'WSHシェルの戻り値

        ' Checks and sets the busy flag before the long run starts.
        If G_IsBusyGetSection = False Then
            G_IsBusyGetSection = True
        Else
            Exit Sub
        End If

        ' Style 0 hides the script window, and WaitOnReturn True makes Run block until the script
        ' ends so its exit code is available.
        Dim WindowStyle As Integer = 0
        Dim WaitOnReturn As Boolean = True
        ' Each path is wrapped in double quotes, so paths containing spaces reach the script as
        ' single arguments.
        WshShellRunError = CreateObject("WScript.Shell").Run("Wscript """ & G_GetB2SectionProgPath & """ """ & G_B2FilePath & """ """ & G_B2SectionListFilePath & """", WindowStyle, WaitOnReturn)

        'セクションリスト生成結果：正常終了、ファイル存在
        If WshShellRunError = ConstOK And My.Computer.FileSystem.FileExists(G_B2SectionListFilePath) Then
            ' Reached only when the exit code is 0 and the list file exists; otherwise the combo
            ' box keeps its earlier items and enabled state.
            GetB2SectionListFromFile()
            CBSection.Enabled = True
        End If

        ' Cleared on the success and failure paths alike, so a later click can import again.
        G_IsBusyGetSection = False
    End Sub
    'セクション用設定ファイルの作成
    Private Sub GetB2SectionListFromFile()
        '項目を追加してゆく

        '読み込み
        Using reader As New System.IO.StreamReader(G_B2SectionListFilePath, System.Text.Encoding.GetEncoding(932))

            '１行ずつ読み込む。最後の行まで読み込んだらループを停止する
            ' A second import replaces the list of the first.
            CBSection.Items.Clear()
            ' "全て" is always the first entry; it becomes the text only when no section was saved.
            CBSection.Items.Add("全て")
            If CBSection.Text = "" Then
                CBSection.Text = "全て"
            End If

            ' Each line of the list file becomes one item as read, with blank lines and repeats
            ' kept.
            While reader.EndOfStream = False
                CBSection.Items.Add(reader.ReadLine())
            End While
            '閉じ
        End Using

    End Sub
    'フォームクローズ時のExitCodeを設定
    Private Sub Form1Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The String is converted to an Integer here, so OK gives 0 and every other close gives 1.
        Environment.ExitCode = G_ExitCode
    End Sub
    'OKクリック時
    Private Sub BtnOKClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        EndAfterOK()
    End Sub
    'OK後処理
    Private Sub EndAfterOK()
        ' Append False overwrites the whole file. Code page 932 matches the encoding
        ' Get_INI_String_2 reads, and each "[Category]" and "Key=" pair below matches a lookup in
        ' GetSetUpFromFile, so values round-trip.
        Dim sw As New System.IO.StreamWriter(G_FilePath, False, System.Text.Encoding.GetEncoding(932))
        'セクション
        sw.WriteLine("[SectionInfo]")
        sw.WriteLine("Section=" & CBSection.Text)

        '変換テーブル１
        sw.WriteLine("[TableInfo1]")
        If CBTable1.Checked = True Then
            sw.WriteLine("check=on")
        Else
            sw.WriteLine("check=off")
        End If
        sw.WriteLine("Path=" & TBTable1.Text)

        '変換テーブル２
        sw.WriteLine("[TableInfo2]")
        If CBTable2.Checked = True Then
            sw.WriteLine("check=on")
        Else
            sw.WriteLine("check=off")
        End If
        sw.WriteLine("Path=" & TBTable2.Text)

        'DTD情報ファイル
        sw.WriteLine("[DTDInfo]")
        If CBDTD.Checked = True Then
            sw.WriteLine("check=on")
        Else
            sw.WriteLine("check=off")
        End If
        sw.WriteLine("Path=" & TBDTD.Text)

        'フィルター
        sw.WriteLine("[FilterInfo]")
        If CBFilter.Checked = True Then
            sw.WriteLine("check=on")
        Else
            sw.WriteLine("check=off")
        End If
        sw.WriteLine("Path=" & TBFilter.Text)

        'コード
        sw.WriteLine("[CodeInfo]")
        sw.WriteLine("Code=" & CBCode.Text)

        sw.Close()

        ' Set before Application.Exit so Form1Closing sees the success code.
        G_ExitCode = ConstOK

        Application.Exit()
    End Sub
    ''' <summary>
    ''' Exits without writing anything, so the settings file keeps its earlier contents.
    ''' </summary>
    Private Sub EndAfterCancel()
        G_ExitCode = ConstError
        Application.Exit()
    End Sub
    'キャンセルクリック時
    Private Sub BtnCancelClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        EndAfterCancel()
    End Sub
    'キー押下時
    ' Key-down, because the key-up of an Enter or Escape that closed a file dialog reaches this form.
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' With KeyPreview on, Enter confirms even while focus is in a text box or combo box.
        If e.KeyCode = Keys.Enter Then
            EndAfterOK()
            Exit Sub
        End If

        If e.KeyCode = Keys.Escape Then
            EndAfterCancel()
            Exit Sub
        End If

    End Sub

    '-------------------------------------チェックボックス-----------------------------------
    '変換テーブル１チェックボックス
    Private Sub CBTable1Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBTable1.CheckedChanged
        ' Mirrors the enabling in GetSetUpFromFile. Setting Checked there also raises this handler
        ' whenever the value changes.
        If CBTable1.Checked = True Then
            TBTable1.Enabled = True
            BtnTable1.Enabled = True
        Else
            TBTable1.Enabled = False
            BtnTable1.Enabled = False
        End If
    End Sub
    '変換テーブル２チェックボックス
    Private Sub CBTable2Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBTable2.CheckedChanged
        If CBTable2.Checked = True Then
            TBTable2.Enabled = True
            BtnTable2.Enabled = True
        Else
            TBTable2.Enabled = False
            BtnTable2.Enabled = False
        End If
    End Sub
    'DTDチェックボックス
    Private Sub CBDTDChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBDTD.CheckedChanged
        If CBDTD.Checked = True Then
            TBDTD.Enabled = True
            BtnDTD.Enabled = True
        Else
            TBDTD.Enabled = False
            BtnDTD.Enabled = False
        End If
    End Sub
    'フィルターチェックボックス
    Private Sub CBFilterChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBFilter.CheckedChanged
        If CBFilter.Checked = True Then
            TBFilter.Enabled = True
            BtnFilter.Enabled = True
        Else
            TBFilter.Enabled = False
            BtnFilter.Enabled = False
        End If
    End Sub
    '-------------------------------------ボタン----------------------------------
    '変換テーブル１
    Private Sub BtnTable1Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTable1.Click
        ' The path changes only when the dialog returns OK; cancelling leaves the text box as it
        ' was.
        If Table1Dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TBTable1.Text = Table1Dialog.FileName
        End If
    End Sub
    '変換テーブル２
    Private Sub BtnTable2Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTable2.Click
        If Table2Dialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TBTable2.Text = Table2Dialog.FileName
        End If
    End Sub
    'DTD
    Private Sub BtnDTDClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDTD.Click
        If DTDDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TBDTD.Text = DTDDialog.FileName
        End If
    End Sub
    'フィルター
    Private Sub BtnFilterClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
        If FilterDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TBFilter.Text = FilterDialog.FileName
        End If
    End Sub


    '----------------------------------共通関数------------------------------------------
    Private Function Get_INI_String_2(ByVal FilePath As String, ByVal KeyWord As String, ByVal CategoryWord As String)

        ' i is the scan state: 0 while looking for the category header, 1 once inside it.
        Dim i, Retu As Integer
        Dim lenStr As Integer
        Dim cstring As String
        Dim ValueStr As String
        ValueStr = ""
        ' With no file, every lookup yields "", so checkboxes come up unchecked and the code falls
        ' back to ANSI.
        If My.Computer.FileSystem.FileExists(FilePath) = False Then
            Get_INI_String_2 = ""
            Exit Function
        End If
        i = 0
        ' Uses the same code page 932 that EndAfterOK writes with.
        Dim reader As New System.IO.StreamReader(FilePath, System.Text.Encoding.GetEncoding(932))

        While reader.EndOfStream = False

            cstring = reader.ReadLine()

            '先頭１文字目にて判定
            Select Case Mid(cstring, 1, 1)
                'コメント行
                Case ";", "#", "'", "$", "%", "&"
                ' Lines beginning with ; # ' $ % or & match the empty case above and are skipped;
                ' every other line, blank ones included, is examined here.
                Case Else
                    'カテゴリ名 記述データ？
                    If InStr(cstring, "[") = 1 Then
                        ' A header matches only if the name starts at column 2 and "]" sits at
                        ' Len+2. "[TableInfo1]" gives 12 - 2 = 10, so it matches "TableInfo1",
                        ' while "[TableInfo10]" gives 11 and does not.
                        If i = 0 Then           'カテゴリ 記述 ?
                            'カテゴリ記述有り判定
                            If InStr(cstring, CategoryWord) = 2 AndAlso Len(CategoryWord) = InStr(cstring, "]") - 2 Then
                                'カテゴリ記述OK! keyword検索準備
                                i = 1
                            End If
                        ElseIf i = 1 Then
                            ' The next header after the target category ends the search, so a key
                            ' is never read from a later category and "" is returned.
                            Exit While '目的のデータがない!
                        End If
                    ElseIf i = 1 Then
                        'キーワード 記述データ
                        If InStr(cstring, KeyWord) = 1 Then
                            ' Retu is the position of the first "="; 0 means the line has no "="
                            ' and is ignored.
                            Retu = InStr(cstring, "=")
                            If Retu Then
                                Dim Offset As Integer = 1
                                ' Walks left past spaces before "=". For "Path = x", Retu is 6,
                                ' position 5 is a space, and the walk stops at Offset 2 on
                                ' position 4.
                                Do While 1 <= (Retu - Offset)
                                    If Mid(cstring, Retu - Offset, 1) <> " " Then Exit Do
                                    Offset = Offset + 1
                                Loop
                                'ヒットキーワードの確認
                                If Len(KeyWord) = (Retu - Offset) Then
                                    lenStr = Len(cstring)
                                    Offset = 1
                                    Do While (Retu + Offset) <= lenStr
                                        If Mid(cstring, Retu + Offset, 1) <> " " Then Exit Do
                                        Offset = Offset + 1
                                    Loop
                                    ' Leading spaces after "=" are skipped, but trailing ones are
                                    ' kept. For "Path = C:\a.tbl", 15 - 6 - 2 + 1 = 8, which is
                                    ' "C:\a.tbl".
                                    lenStr = lenStr - Retu - Offset + 1
                                    'ヘンスウ
                                    If lenStr <= 0 Then Exit While
                                    ' The value runs from the first non-space after "=" to the end
                                    ' of the line.
                                    ValueStr = Mid(cstring, Retu + Offset, lenStr)
                                    ' The first matching key wins, and any later duplicate in the
                                    ' same category is ignored.
                                    Exit While
                                End If
                            End If
                        End If
                    End If
            End Select
        End While

        ' Reached on every path that passed the file-exists check, since each early exit leaves
        ' only the While loop.
        reader.Close()

        ' Returns "" when the category, the key or a value after "=" is missing.
        Get_INI_String_2 = ValueStr

    End Function

End Class

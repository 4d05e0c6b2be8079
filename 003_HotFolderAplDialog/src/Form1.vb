Public Class Form1
    ' 内部関数呼び出し用変数
    Dim G_FilePath As String                ' 設定ファイルパス
    Dim G_InFolderPath As String            ' [FolderInfo]-[InFolder]
    Dim G_OutFolderPath As String           ' [FolderInfo]-[OutFolder]
    Dim G_AplPath As String                 ' autostart On の時起動するアプリケーション

    ' End Code をどう返すかを示す定数
    Const ConstOK = "0"
    Const ConstError = "1"

    ''' <summary>
    ''' It starts as the error code, so every way out except OK, including the close box, exits with
    ''' 1.
    ''' </summary>
    Dim G_ExitCode As String = ConstError

    Private Sub Form1Loaded(sender As Object, e As EventArgs) Handles MyBase.Load

        ' 呼び出し元のプログラムからのコマンドライン引数を取得
        '  コマンドパスの取得 
        Dim commandLine As String()
        commandLine = System.Environment.GetCommandLineArgs()

        Dim max_count As Integer
        max_count = UBound(commandLine)
        ' Index 0 is the program path, so the settings file must be the first real argument.
        ' Return stops commandLine(1) from being read when it is absent.
        If max_count < 1 Then
            MsgBox("●●●エラー●●●引数に設定ファイルのフルパスを指定してください。")
            Application.Exit()
            Return
        End If

        ' 設定ファイルから動的変数へ読み込み      
        G_FilePath = commandLine(1)

        Call GetSetupFromFile()     ' 主要変数等に情報を読み込み

        ' Without KeyPreview, Enter and Esc pressed in a text box would not reach Form1KeyDown.
        KeyPreview = True           ' リターン、Esc キーがフォームから選択できるよう必要
    End Sub
    ' 引数(G_FilePath)で受け取った設定ファイルからの情報入力　[FolderInfo]-[InFolder] ..etc.
    '　   2013/07/08 Get_INI_String() -> Get_INI_String_2()
    Private Sub GetSetupFromFile()

        TBInFolder.Text = Get_INI_String_2(G_FilePath, "InFolder", "FolderInfo")
        ' Seeding SelectedPath makes the browser open at the folder already set.
        FolderBrowserDialogIn.SelectedPath = TBInFolder.Text
        TBOutFolder.Text = Get_INI_String_2(G_FilePath, "OutFolder", "FolderInfo")
        FolderBrowserDialogOut.SelectedPath = TBOutFolder.Text

        ' Only the exact lowercase "on" counts; anything else, or a missing key, is off.
        If Get_INI_String_2(G_FilePath, "AutoStart", "AplInfo") = "on" Then
            CBAutoStart.Checked = True
            LabelProgFile.Enabled = True
            TBApl.Enabled = True
            BtnApl.Enabled = True
            CBAutoStop.Enabled = True
        Else
            ' Setting Checked to False on an unchecked box raises no CheckedChanged, so the
            ' controls are disabled here directly.
            CBAutoStart.Checked = False
            LabelProgFile.Enabled = False
            TBApl.Enabled = False
            BtnApl.Enabled = False
            CBAutoStop.Enabled = False
        End If

        TBApl.Text = Get_INI_String_2(G_FilePath, "AplFile", "AplInfo")
        OpenFileDialogApl.FileName = TBApl.Text

        ' AutoStop is loaded even while it is disabled, so its value survives a save with
        ' AutoStart off.
        If Get_INI_String_2(G_FilePath, "AutoStop", "AplInfo") = "on" Then
            CBAutoStop.Checked = True
        Else
            CBAutoStop.Checked = False
        End If
    End Sub
    Private Sub BtnInFolderClicked(sender As Object, e As EventArgs) Handles BtnInFolder.Click
        ' [FolderInfo]-[InFolder]　
        '　選択されたフォルダのパスを取得する
        If FolderBrowserDialogIn.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TBInFolder.Text = FolderBrowserDialogIn.SelectedPath
        End If
    End Sub

    Private Sub BtnOutFolderClicked(sender As Object, e As EventArgs) Handles BtnOutFolder.Click
        ' [FolderInfo]-[OutFolder]　
        '　選択されたフォルダのパスを取得する
        If FolderBrowserDialogOut.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TBOutFolder.Text = FolderBrowserDialogOut.SelectedPath
        End If
    End Sub

    Private Sub BtnAplClicked(sender As Object, e As EventArgs) Handles BtnApl.Click
        ' [AplInfo]-[AplFile]　
        ' 予め参照するフォルダのパスを指定する
        OpenFileDialogApl.InitialDirectory = _
            CreateObject("Scripting.FileSystemObject").GetParentFolderName(TBApl.Text)

        '　選択するファイルのフィルタを指定する
        OpenFileDialogApl.Filter = "EXEファイル|*.exe|すべて|*.*"

        ' ダイアログを表示する
        If OpenFileDialogApl.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            '　選択されたファイルのフルパスを取得する
            TBApl.Text = OpenFileDialogApl.FileName
        End If
    End Sub

    Private Sub CBAutoStartChanged(sender As Object, e As EventArgs) Handles CBAutoStart.CheckedChanged
        If CBAutoStart.Checked = True Then
            LabelProgFile.Enabled = True
            TBApl.Enabled = True
            BtnApl.Enabled = True
            CBAutoStop.Enabled = True
        Else
            LabelProgFile.Enabled = False
            TBApl.Enabled = False
            BtnApl.Enabled = False
            CBAutoStop.Enabled = False
        End If
    End Sub

    Private Sub BtnOKClicked(sender As Object, e As EventArgs) Handles BtnOK.Click
        ' OK ボタンが押された時の共通処理
        Call EndAfterOK()
    End Sub
    Private Sub BtnCancelClicked(sender As Object, e As EventArgs) Handles BtnCancel.Click
        ' キャンセルボタンが押された時の共通処理
        Call EndAfterCancel()
    End Sub
    Private Sub Form1KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' 1) リターンキーを　OK ボタンを押したことと同じ、
        ' 2) Esc キーで終了を選択されたときの処理
        ' Key-down, because the key-up of an Enter or Esc that closed a browse dialog reaches this form.
        If e.KeyCode = Keys.Enter Then
            Call EndAfterOK()
            Return
        End If
        If e.KeyCode = Keys.Escape Then
            Call EndAfterCancel()
        End If
    End Sub

    ''' <summary>
    ''' The whole file is rewritten with only these five keys, in code page 932, the same page the
    ''' reader uses. Any other sections, keys and comments in the old file are lost.
    ''' </summary>
    Private Sub EndAfterOK()
        ' 登録実行の場合は上書き更新
        Dim out_stream As New System.IO.StreamWriter(G_FilePath, _
            False, _
            System.Text.Encoding.GetEncoding(932))

        out_stream.WriteLine("[FolderInfo]")
        out_stream.WriteLine("InFolder=" + TBInFolder.Text)
        out_stream.WriteLine("OutFolder=" + TBOutFolder.Text)

        out_stream.WriteLine("[AplInfo]")
        Dim str As String = "AutoStart="
        If CBAutoStart.Checked = True Then
            out_stream.WriteLine(str + "on")
        Else
            out_stream.WriteLine(str + "off")
        End If
        out_stream.WriteLine("AplFile=" + TBApl.Text)
        str = "AutoStop="
        If CBAutoStop.Checked = True Then
            out_stream.WriteLine(str + "on")
        Else
            out_stream.WriteLine(str + "off")
        End If

        out_stream.Close()

        ' This is set only after the file is closed, so a write that throws never reports 0.
        G_ExitCode = ConstOK
        Application.Exit()
    End Sub
    Private Sub EndAfterCancel()
        '   キャンセルの場合
        G_ExitCode = ConstError
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Application.Exit in EndAfterOK and EndAfterCancel leads here. The string code is converted
    ''' implicitly to Integer for Environment.ExitCode.
    ''' </summary>
    Private Sub Form1Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' OK ボタン Click 時に設定し、                    「0」
        ' Error の時もこれを設定する。 -> Form1Closing時点で「1」
        ' この値を Windows に返して呼び出し者に返る。
        Environment.ExitCode = G_ExitCode
    End Sub

    Private Function Get_INI_String_2(ByVal FilePath As String, _
                                    ByVal KeyWord As String, _
                                    ByVal CategoryWord As String)

        '   機能：
        '       [CategroyWord] 情報は " " (空白) なしで拾う。
        '       KeyWord 行のイコールの前は空白を含まない
        '       KeyWord= の後ろの最初の " " (空白以外）からセパレータの
        '       " " (空白) or 行末まで。 
        '   実施日　2012/12/25
        '         CP118, CP119　for CSS Layout Tool


        Dim SearchStr As String = ""
        '   見つけたキーワード行を右端からの文字列関数
        '   での処理で保存
        Dim out As String = ""

        '   初期値は「空の ''」
        Get_INI_String_2 = out

        ' A missing file, section or key all give "", which the loader treats as off or as an
        ' empty path.
        If My.Computer.FileSystem.FileExists(FilePath) = False Then
            Exit Function                   ' 引き渡されたファイルがない
        End If

        Dim ini_stream As New System.IO.StreamReader(FilePath, _
            System.Text.Encoding.GetEncoding(932))

        Dim p As Integer
        Dim k As Integer
        Dim eq_pos As Integer               ' = の位置

        Dim mark As String                  'Mid 文字列抽出関数での文字の置き場所
        Dim g_state As Integer = 0          'on mode check variable

        ' The file is read again from the start on each call, once per key.
        While ini_stream.EndOfStream = False

            Dim str As String = ini_stream.ReadLine       'read line
            ' Lines starting with any of these characters are skipped as comments in any state.
            ' Leading spaces are not trimmed, so an indented key or section never matches.
            mark = Mid(str, 1, 1)           'for memo 1) and <= check later...
            '        are any correct key character?
            If (mark = ";") _
                Or (mark = "#") _
                Or (mark = "'") _
                Or (mark = "$") _
                Or (mark = "%") _
                Or (mark = "&") Then
                'means all Comment -> read next line to check.
                'make no change to g_state value.
            ElseIf InStr(str, "[") = 1 Then
                'see  [..]section()   ------------------
                If g_state = 0 Then
                    '   get section(state=0)
                    If InStr(str, CategoryWord) = 2 Then
                        'mean we get it, the starting position of the keyword 
                        '   is at the next of starting bracket '['.
                        '   in other word, it is representing as "[key".
                        '   Note: other key which represent "[key word]" are not accepted
                        '   to avoid any confusing. 
                        '   Revision 1: key word length match check is added
                        '   in case the layout tool category difference.
                        '   'Revise3
                        If Len(CategoryWord) = (InStr(str, "]") - 2) Then
                            g_state = 1
                            '   get category.
                        End If
                    Else
                        'else means the position which category word is searched.
                    End If
                Else
                    '   means the next section started after the category.
                    If g_state = 1 Then
                        ' A key is looked for only inside its own section. The next "[" line ends
                        ' the search with an empty result.
                        GoTo COMMINOUT
                    End If
                End If
            Else
                'see  content-----------------
                If g_state = 1 Then
                    '   means we got' keyword line.
                    If InStr(str, KeyWord) = 1 Then
                        '   ... and now the line starts with KeyWord .... 
                        eq_pos = InStr(str, "=")  ' = の位置を取得
                        If eq_pos <> 0 Then
                            '   means we found "=" and is not '< 1'.
                            '   case1 assume 'KeyWord' =
                            '   case2 assume 'KeyWord word' =
                            '   then there is no trailing space in the key word.
                            '   2013/07/07
                            '   Revise process 2) is not correct.

                            'Revise2
                            ' スペース飛ばし
                            For k = 1 To eq_pos - 1             'fo space skip '= ' is the biggest.
                                If Mid(str, eq_pos - k, 1) <> " " Then Exit For
                            Next
                            ' The line is taken only if the key reaches the "=" with nothing but
                            ' spaces between. For example, "InFolder =x" matches InFolder: eq_pos
                            ' is 10, the last non-space is at 8, and 10-2=8. "InFolderX=x" does
                            ' not match, and the scan goes on.
                            If Len(KeyWord) <> (eq_pos - k) Then
                                GoTo LOOPBACK     ' Skip other Key Word whose body is 
                                '   not same with the key word we are focusing at.                        
                            End If

                            For k = 1 To (Len(str) - eq_pos)           ' = 以降の文字数サイズくり返し
                                If Mid(str, eq_pos + k, 1) <> " " Then Exit For
                                'Revise 2) => single '-' to '+' is corrected 
                            Next
                            '   Mid(str,mark + k) <- end of the '= ' is the smallest. 
                            p = Len(str) - eq_pos - k + 1         '取り出す文字列の長さ（文字数）

                            ' An empty or all-space value leaves k one past the end, so p is 0.
                            ' The key then reads as empty, and a later duplicate is not tried.
                            If p <= 0 Then GoTo COMMINOUT     'for safety
                            SearchStr = Mid(str, eq_pos + k, p)      'Mid 文字列抽出関数

                            ' The first matching key in the section wins, and later duplicates are
                            ' never read.
                            GoTo COMMINOUT
                        End If      'is mark is 0. Its ok to go search the next line.
                    End If      'is the key word start of the line. Save as 3)
                End If      ' if g_state(3) =1
            End If          ' if first character is special character
LOOPBACK:
        End While               ' loop until the EndOfStream is true

COMMINOUT:

        ini_stream.Close()  ' break the stream before leave

        '   セルへの値補入は呼び出しの時点で行い モジュール内で評価しない。

        Get_INI_String_2 = SearchStr

    End Function
End Class

Public Class Form1
    '戻り値用定数
    Const ConstOK As String = "0"
    ''' <summary>
    ''' The codes are strings, but Form1Closing copies them into System.Environment.ExitCode, so the
    ''' process returns 0 after OK and 1 in every other case.
    ''' </summary>
    Const ConstError As String = "1"

    '戻り値
    Dim G_ExitCode As String = ConstError

    'INIファイルのフルパス名
    Dim G_FilePath As String        'INIファイルのフルパス名

    'Form1ロード時の処理
    Private Sub Form1Loaded(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'コマンドラインパラメータの引数取得
        Dim aryStrArg() As String
        ' Element 0 holds the program's own path, so the INI path is element 1, and a UBound below
        ' 1 means no argument was given.
        aryStrArg = System.Environment.GetCommandLineArgs()
        'INIファイル名(フルパス名)が指定されていなければエラーで終わり
        If UBound(aryStrArg) < 1 Then
            MsgBox("●●●エラー●●●引数を指定してください。")
            ' G_ExitCode still holds ConstError here, so quitting without an argument makes the
            ' process return 1.
            System.Windows.Forms.Application.Exit()

        Else
            G_FilePath = aryStrArg(1) 'INIファイル名取得
            ' Only the file name part of the path is shown in the title, taken through the COM
            ' FileSystemObject.
            Me.Text = "SelectB2Box - [" & CreateObject("Scripting.FileSystemObject").GetFileName(G_FilePath) & "]"

            GetSetUpFromFile() 'セットアップパラメータの取得
        End If
    End Sub

    'INIファイルからセットアップデータを取得
    Private Sub GetSetUpFromFile()

        ' Get_INI_String_2 yields "" when the file or key is missing, so the boxes then simply
        ' start empty.
        TBName.Text = Get_INI_String_2(G_FilePath, "Box_name", "BoxInfo") 'BOX名取得
        TBPage.Text = Get_INI_String_2(G_FilePath, "Page_number", "PageInfo") 'ページ数取得
        TBID.Text = Get_INI_String_2(G_FilePath, "Box_number", "BoxInfo") 'BOX-ID取得

        ' Only the exact value "on" selects name mode; any other value, including "" from a
        ' missing file or key, selects ID mode.
        If Get_INI_String_2(G_FilePath, "Use_name", "BoxInfo") = "on" Then
            RBName.Checked = True
            ' The Enabled flags below are set explicitly after Checked, so the final state fits
            ' the mode whichever CheckedChanged handlers ran while Checked changed.
            RBID.Checked = False
            LabelName.Enabled = True
            TBName.Enabled = True
            LabelPage.Enabled = False
            TBPage.Enabled = False
            LabelID.Enabled = False
            TBID.Enabled = False
        Else
            RBName.Checked = False
            RBID.Checked = True
            LabelName.Enabled = False
            TBName.Enabled = False
            LabelPage.Enabled = True
            TBPage.Enabled = True
            LabelID.Enabled = True
            TBID.Enabled = True
        End If
    End Sub

    '名称指定をクリックしたときに発生
    Private Sub RBNameChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBName.CheckedChanged
        ' In name mode only the box name can be edited; RBIDChecked is the mirror image for the
        ' page and ID fields.
        LabelName.Enabled = True
        TBName.Enabled = True

        LabelPage.Enabled = False
        TBPage.Enabled = False
        LabelID.Enabled = False
        TBID.Enabled = False
    End Sub

    'ID指定をクリックしたときに発生
    Private Sub RBIDChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBID.CheckedChanged
        LabelName.Enabled = False
        TBName.Enabled = False

        LabelPage.Enabled = True
        TBPage.Enabled = True
        LabelID.Enabled = True
        TBID.Enabled = True
    End Sub

    'OKボタンをクリックしたときに発生
    Private Sub BtnOKClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        EndAfterOK()
    End Sub

    'キャンセルボタンをクリックしたときに発生
    Private Sub BtnCancelClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        EndAfterCancel()
    End Sub

    'OKボタンが押されたときの後処理
    Private Sub EndAfterOK()
        'ファイルへのパラメータの書き込み
        Dim fs As System.IO.StreamWriter
        ' False overwrites the whole file, and code page 932 (Shift_JIS) is the same encoding
        ' Get_INI_String_2 reads with, so names keep their characters on the next run.
        fs = New System.IO.StreamWriter(G_FilePath, False, System.Text.Encoding.GetEncoding(932))
        ' Only these two sections and four keys are written, with the key names GetSetUpFromFile
        ' reads, so any other content of the file is replaced.
        fs.WriteLine("[BoxInfo]")
        If RBName.Checked Then
            fs.WriteLine("Use_name=on")
        Else
            fs.WriteLine("Use_name=off")
        End If
        fs.WriteLine("Box_name=" & TBName.Text)
        fs.WriteLine("Box_number=" & TBID.Text)

        fs.WriteLine("[PageInfo]")
        fs.WriteLine("Page_number=" & TBPage.Text)
        ' Close flushes the writer, and it runs before the exit so the caller finds the new values
        ' in the file.
        fs.Close()

        G_ExitCode = ConstOK
        ' Application.Exit raises FormClosing, which passes G_ExitCode on as the process exit
        ' code.
        System.Windows.Forms.Application.Exit()
    End Sub

    'キャンセルボタンが押されたときの後処理
    Private Sub EndAfterCancel()
        ' On cancel the INI file is left untouched.
        G_ExitCode = ConstError
        System.Windows.Forms.Application.Exit()
    End Sub

    'このプロセスが終了するときの処理
    Private Sub Form1Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on every close path, including the window's close box, which leaves the
        ' initial ConstError in place.
        System.Environment.ExitCode = G_ExitCode
    End Sub


    'INIファイルからデータを取り出すサブルーチン[2]
    Private Function Get_INI_String_2(ByVal FilePath As String, ByVal KeyWord As String, ByVal CategoryWord As String)
        ' The result stays "" unless a matching key with a non-empty value is found.
        Dim db_Str_File_Get As String = ""
        Dim Start_Flg As Integer
        Dim i, EqualPos, StrLen As Integer
        Dim FirstChar As String

        'ファイルのチェック
        If Not My.Computer.FileSystem.FileExists(FilePath) Then
            ' A missing file gives "" rather than an error.
            Get_INI_String_2 = ""
            Exit Function
        End If

        Start_Flg = 0

        Dim objReader As New System.IO.StreamReader(FilePath, System.Text.Encoding.GetEncoding(932))
        '読み込みできる文字がなくなるまで繰り返す
        Do While objReader.EndOfStream = False
            'ファイルを 1 行ずつ読み込む
            Dim stBuffer As String
            stBuffer = objReader.ReadLine()
            ' Lines whose first character is ; # ' $ % or & count as comments and are skipped.
            FirstChar = Mid(stBuffer, 1, 1)

            'コメント行なら次の行を見る
            If FirstChar = ";" Or FirstChar = "#" Or FirstChar = "'" Or FirstChar = "$" Or FirstChar = "%" Or FirstChar = "&" Then
                GoTo get_next
            End If

            'セクションのチェック
            If InStr(stBuffer, "[") = 1 Then
                If Start_Flg = 0 Then
                    If InStr(stBuffer, CategoryWord) = 2 Then
                        ' For "[BoxInfo]" the name starts at 2 and "]" is at 9, so 9 - 2 = 7 =
                        ' Len("BoxInfo"); this length check rejects a header such as "[BoxInfoX]".
                        If Len(CategoryWord) = InStr(stBuffer, "]") - 2 Then
                            Start_Flg = 1
                        End If
                    End If
                    GoTo get_next
                ElseIf Start_Flg = 1 Then
                    ' The next section header after the wanted one ends the search, so keys are
                    ' only taken from inside that section.
                    Exit Do
                End If

            End If

            'Startフラグが1なら、キーワードをみてLineを解析
            If Start_Flg = 1 Then
                ' The line must begin with KeyWord; spaces before the key make it miss.
                If InStr(stBuffer, KeyWord) = 1 Then

                    EqualPos = InStr(stBuffer, "=")
                    If EqualPos <> 0 Then
                        i = 1
                        ' This walks back over spaces before "=", so that afterwards EqualPos - i
                        ' is the position of the key's last non-space character.
                        While 1 <= EqualPos - i
                            If Mid(stBuffer, EqualPos - i, 1) <> " " Then
                                Exit While
                            End If
                            i = i + 1
                        End While

                        ' This requires the exact key length. For "Box_name = abc", "=" is at 10
                        ' and i stops at 2, and 10 - 2 = 8 = Len("Box_name"). A longer key such as
                        ' "Box_name2" fails here, and the search goes on.
                        If Len(KeyWord) = EqualPos - i Then
                            StrLen = Len(stBuffer)
                            i = 1
                            ' This skips the spaces after "=" so the value starts at its first
                            ' non-space character.
                            While EqualPos + i <= StrLen
                                If Mid(stBuffer, EqualPos + i, 1) <> " " Then
                                    Exit While
                                End If
                                i = i + 1
                            End While

                            ' This is the remaining length. For "Box_name = abc" it is 14 - 10 - 2
                            ' + 1 = 3, so Mid from 12 gives "abc". Trailing spaces are kept.
                            StrLen = StrLen - EqualPos - i + 1
                            If StrLen > 0 Then
                                db_Str_File_Get = Mid$(stBuffer, EqualPos + i, StrLen)
                            End If
                            ' The first matching key ends the search even if its value is empty.
                            Exit Do
                        End If

                    End If
                End If
            End If
get_next:   '次のラインへ
        Loop
        objReader.Close()
        Get_INI_String_2 = db_Str_File_Get

    End Function 'Get_INI_String_2()
End Class

Namespace My

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        ''' <summary>
        ''' Synchronized wraps the single shared instance so that settings access is thread-safe.
        ''' </summary>
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

#Region "My.Settings 自動保存機能"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
            ' Settings are saved only when the application's save-on-exit option is set.
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub
#End If
#End Region

        Public Shared ReadOnly Property [Default]() As MySettings
            Get

#If _MyType = "WindowsForms" Then
                   ' A double-checked lock attaches the Shutdown handler once, on the first access
                   ' to Default, even if threads race.
                   If Not addedHandler Then
                        SyncLock addedHandlerLockObject
                            If Not addedHandler Then
                                AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                                addedHandler = True
                            End If
                        End SyncLock
                    End If
#End If
                Return defaultInstance
            End Get
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.DialogForB2Box.My.MySettings
            Get
                ' My.Settings always returns the same shared default instance.
                Return Global.DialogForB2Box.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace

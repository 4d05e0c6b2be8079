'========================================================================================
'Description: メインのイメージバリアブル設定ダイアログ。
'========================================================================================

Public Class Form1

    ''' <summary>
    ''' Title read from the argument file; it becomes the window caption and the caption of every
    ''' error box.
    ''' </summary>
    Private G_DialogTitle As String
    Private G_ArgFilePath As String
    Private G_ResFilePath As String
    Private G_MVPFilePath As String
    Private G_ParaFilePath As String
    Private G_GetMVPImgVarProgPath As String
    Private G_MVPImgVarListFilePath As String
    Private G_QUANOLORPath As String
    ''' <summary>
    ''' Guards ButtonGetSettingName_Click against running twice at once; each exit path of that
    ''' handler must reset it to False.
    ''' </summary>
    Private G_IsBusyGetSettingName As Boolean = False

    ''' <summary>
    ''' Exit codes are kept as strings and converted implicitly when copied to Environment.ExitCode
    ''' in Form1_FormClosing, so "0" becomes 0 and "1" becomes 1.
    ''' </summary>
    Const ConstOK As String = "0"
    Const ConstError As String = "1"

    ''' <summary>
    ''' Starts as the error code, so any close other than a completed EndAfterOK reports "1".
    ''' </summary>
    Dim G_ExitCode As String = ConstError

    '***********************************************************************************
    '  フォームロード時
    '***********************************************************************************
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        '-------------------------------------
        '★コマンドライン引数取得
        '-------------------------------------

        Dim arguments() As String
        ' Element 0 is the program itself, so the two caller-supplied paths are at indexes 1 and
        ' 2.
        arguments = System.Environment.GetCommandLineArgs

        '-------------------------------------
        '\arg\にある\incファイル名を取得
        '-------------------------------------

        If UBound(arguments) < 2 Then
            '   引数は２こある（arguments(0)はexe自体
            '   arguments(1)に\arg\にある\incファイル名
            '   arguments(2)にスクリプト終了コードセットする\resファイル名
            MsgBox("●●●エラー●●●引数が足りません。")
            ' With too few arguments none of the fields below are set.
            Application.Exit()
        Else

            '\arg\にある\incファイル名を取得
            '-----------------------------------

            G_QUANOLORPath = CreateObject("Scripting.FileSystemObject").GetParentFolderName(System.Windows.Forms.Application.StartupPath)
            ' G_QUANOLORPath is the folder two levels above the exe's folder, with a trailing
            ' backslash. For example, C:\A\B\C gives C:\A\. UseDLL builds the helper DLL path from
            ' it, so it must be set before the first Get_INI_String_2 call below.
            G_QUANOLORPath = CreateObject("Scripting.FileSystemObject").GetParentFolderName(G_QUANOLORPath) & "\"

            ' The argument file supplies every other path, so it must be read first.
            G_ArgFilePath = arguments(1)
            G_ResFilePath = arguments(2)

            G_DialogTitle = Get_INI_String_2(G_ArgFilePath, "DialogTitle", "DialogInfo")
            Text = G_DialogTitle

            G_MVPFilePath = Get_INI_String_2(G_ArgFilePath, "MVPFile", "FileInfo")
            G_ParaFilePath = Get_INI_String_2(G_ArgFilePath, "ParaFile", "FileInfo")
            G_GetMVPImgVarProgPath = Get_INI_String_2(G_ArgFilePath, "GetMVPImgVarProgPath", "FileInfo")
            G_MVPImgVarListFilePath = Get_INI_String_2(G_ArgFilePath, "MVPImgVarListFilePath", "FileInfo")

            ' Each Get_INI_String_2 call passes the file, then the entry name, then the section.
            ' These parameter-file entries are exactly the ones EndAfterOK writes, so a saved
            ' dialog reopens with its last values.
            ComboBoxSettingName.Text = Get_INI_String_2(G_ParaFilePath, "SettingName", "SettingInfo")
            ' The setting-name box stays locked until ButtonGetSettingName_Click loads a list into
            ' it.
            ComboBoxSettingName.Enabled = False
            TextBoxStartRecord.Text = Get_INI_String_2(G_ParaFilePath, "StartRecord", "RecordInfo")
            TextBoxEndRecord.Text = Get_INI_String_2(G_ParaFilePath, "EndRecord", "RecordInfo")
            ' Only the exact value "0" selects a record range. Any other value selects all records
            ' and disables the range inputs, matching the two radio-button click handlers.
            If Get_INI_String_2(G_ParaFilePath, "AllRecords", "RecordInfo") = "0" Then
                RadioButtonSelectedRecords.Checked = True
                LabelStartRecord.Enabled = True
                LabelEndRecord.Enabled = True
                TextBoxStartRecord.Enabled = True
                TextBoxEndRecord.Enabled = True
            Else
                RadioButtonAllRecords.Checked = True
                LabelStartRecord.Enabled = False
                LabelEndRecord.Enabled = False
                TextBoxStartRecord.Enabled = False
                TextBoxEndRecord.Enabled = False
            End If

        End If

        ' Key events reach the form before the focused control, so Form1_KeyUp sees Enter and
        ' Escape from any field.
        Me.KeyPreview = True

    End Sub

    '-------------------------------------
    '★取込ボタンクリック
    '-------------------------------------

    Private Sub ButtonGetSettingName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGetSettingName.Click

        ' 連続クリックで多重に処理されるのを防ぐ
        If G_IsBusyGetSettingName = True Then Exit Sub
        ' Set before the checks. Each check that exits early clears it again.
        G_IsBusyGetSettingName = True

        '-------------------------------------
        '[前処理]
        '-------------------------------------

        '-------------------------------------
        '★前チェック
        '-------------------------------------

        'MC-B2ファイルの存在をチェック
        If G_MVPFilePath = "" Then
            MsgBox("MC-B2文書が設定されていません。", MsgBoxStyle.Critical + MsgBoxStyle.SystemModal, G_DialogTitle)
            G_IsBusyGetSettingName = False
            Exit Sub
        End If

        If Not My.Computer.FileSystem.FileExists(G_MVPFilePath) Then
            MsgBox("MC-B2文書がありません。", MsgBoxStyle.Critical + MsgBoxStyle.SystemModal, G_DialogTitle)
            G_IsBusyGetSettingName = False
            Exit Sub
        End If

        ' Removing the old list means the existence test after the script runs only passes if the
        ' script wrote a new file.
        If My.Computer.FileSystem.FileExists(G_MVPImgVarListFilePath) Then
            My.Computer.FileSystem.DeleteFile(G_MVPImgVarListFilePath)
        End If

        '-------------------------------------
        '[MVPからのイメージバリアブルリスト取得]
        '-------------------------------------

        Dim WshShell As Object
        Dim WshShellRunError As String
        ' Style 0 runs the script with a hidden window. Waiting makes Run block and return the
        ' script's own exit code instead of 0 at once.
        Dim WindowStyle As Integer = 0
        Dim WaitOnReturn As Boolean = True

        WshShell = CreateObject("WScript.Shell")

        ' Builds a command such as Wscript "prog.vbs" "doc" "list.txt". Each path is quoted so
        ' that paths with spaces stay single arguments.
        WshShellRunError = WshShell.Run("Wscript """ & G_GetMVPImgVarProgPath & """ """ & G_MVPFilePath & """ """ & G_MVPImgVarListFilePath & """", WindowStyle, WaitOnReturn)

        ' The integer result is compared with "0" by implicit conversion. If the script fails or
        ' writes no file, no message appears and the box keeps its previous items and state.
        If WshShellRunError = ConstOK And My.Computer.FileSystem.FileExists(G_MVPImgVarListFilePath) Then

            GetMVPImgVarListFromFile()
            ComboBoxSettingName.Enabled = True
            ' A setting name loaded from the parameter file is kept; the first listed name is used
            ' only when the box is empty.
            If ComboBoxSettingName.Text = "" AndAlso ComboBoxSettingName.Items.Count > 0 Then
                ComboBoxSettingName.Text = ComboBoxSettingName.Items(0)
            End If

        End If

        G_IsBusyGetSettingName = False

    End Sub

    Private Sub GetMVPImgVarListFromFile()

        Dim MySr As System.IO.StreamReader
        Dim MyBuf As String

        ' Clearing first stops repeated imports from adding duplicates of earlier lists.
        ComboBoxSettingName.Items.Clear()

        ' Reads with code page 932 (Shift_JIS). Each line, including a blank one, becomes one
        ' combo-box item in file order.
        MySr = New System.IO.StreamReader(G_MVPImgVarListFilePath, System.Text.Encoding.GetEncoding(932))

        Do Until MySr.EndOfStream = True

            MyBuf = MySr.ReadLine()
            ComboBoxSettingName.Items.Add(MyBuf)

        Loop

        MySr.Close()

    End Sub

    '-------------------------------------
    '★レコードオールレコードクリック
    '-------------------------------------

    Private Sub RadioButtonAllRecords_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonAllRecords.Click
        ' Only enabling changes; the range texts keep their values and are still saved by
        ' EndAfterOK.
        LabelStartRecord.Enabled = False
        LabelEndRecord.Enabled = False
        TextBoxStartRecord.Enabled = False
        TextBoxEndRecord.Enabled = False
        Exit Sub
    End Sub

    '-------------------------------------
    '★レコードレコード範囲指定クリック
    '-------------------------------------

    Private Sub RadioButtonSelectedRecords_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonSelectedRecords.Click
        LabelStartRecord.Enabled = True
        LabelEndRecord.Enabled = True
        TextBoxStartRecord.Enabled = True
        TextBoxEndRecord.Enabled = True
        Exit Sub
    End Sub

    '-------------------------------------
    '★パラメータ確定ボタンクリック
    '-------------------------------------

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click

        ' All validation and saving happen in EndAfterOK, so a failed check leaves the dialog
        ' open.
        EndAfterOK()

    End Sub

    '-------------------------------------
    '★キャンセルボタンクリック
    '-------------------------------------

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click

        ' Cancel writes nothing, so the parameter file keeps its previous contents.
        EndAfterCancel()

    End Sub

    '***********************************************************************************
    '  Keyup　イベント
    '***********************************************************************************
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        If e.KeyCode = Keys.Enter Then
        ElseIf e.KeyCode = Keys.Escape Then
        End If

    End Sub

    '***********************************************************************************
    '  OK終了処理
    '***********************************************************************************
    Private Sub EndAfterOK()

        '-------------------------------------
        '★設定名
        '-------------------------------------
        If ComboBoxSettingName.Text = "" Then
            ' The form stays open and G_ExitCode is left unchanged, so the user can correct the
            ' name.
            MsgBox("設定名が入力されていません。", MsgBoxStyle.Critical + MsgBoxStyle.SystemModal, Me.Text)
            Exit Sub
        End If

        '-------------------------------------
        '\para\ファイル出力
        '-------------------------------------
        Dim Para As New System.IO.StreamWriter(G_ParaFilePath, False, System.Text.Encoding.GetEncoding(932))
        ' The file is overwritten, not appended, in code page 932. Its section and entry names are
        ' the ones Form1_Load reads back.
        Para.WriteLine("[SettingInfo]")
        Para.WriteLine("SettingName=" & ComboBoxSettingName.Text)
        Para.WriteLine("[RecordInfo]")
        If RadioButtonAllRecords.Checked Then
            ' Form1_Load treats any value but "0" as all records, so "1" round-trips as all
            ' records.
            Para.WriteLine("AllRecords=1")
        Else
            Para.WriteLine("AllRecords=0")
        End If
        ' Written from the text boxes even when they are disabled, so the range is kept for the
        ' next run.
        Para.WriteLine("StartRecord=" & TextBoxStartRecord.Text)
        Para.WriteLine("EndRecord=" & TextBoxEndRecord.Text)
        Para.Close()

        '-------------------------------------
        '終了
        '-------------------------------------
        G_ExitCode = ConstOK

        ' The exit code must be set before this call, because Form1_FormClosing copies it to the
        ' process.
        Application.Exit()

    End Sub

    '***********************************************************************************
    '  キャンセル終了処理
    '***********************************************************************************
    Private Sub EndAfterCancel()

        ' Set explicitly even though it is the initial value, so Cancel reports an error even
        ' after an earlier step changed the code.
        G_ExitCode = ConstError

        Application.Exit()

    End Sub

    '***********************************************************************************
    '  フォームが閉じられた時にスクリプトリザルトコードセット
    '***********************************************************************************
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' This is the only place the process result is set; both exit routines rely on it running
        ' after their Application.Exit call.
        System.Environment.ExitCode = G_ExitCode

    End Sub

    '*************************
    '*** 以下追加した関数  ***
    '*************************

    Private Function CheckMCB2(ByVal A As String, ByVal B As String) As String
        ' Like the three functions below, it packs its arguments into an Object array in call
        ' order and calls the library method of the same name through UseDLL.
        Dim tmpParams() As Object = {A, B}
        CheckMCB2 = UseDLL("CheckMCB2", tmpParams)
    End Function

    Private Function CheckFileExtension( _
        ByVal A As String, ByVal B As Object, ByVal C As Object, ByVal D As Object) As String
        Dim tmpParams() As Object = {A, B, C, D}
        CheckFileExtension = UseDLL("CheckFileExtension", tmpParams)
    End Function

    Private Function AutoNaming( _
        ByVal A As String, ByVal B As String, ByVal C As String, ByVal D As Boolean) As String
        Dim tmpParams() As Object = {A, B, C, D}
        AutoNaming = UseDLL("AutoNaming", tmpParams)
    End Function

    ''' <summary>
    ''' Form1_Load depends entirely on this wrapper, so the helper library must load before any
    ''' setting can be read.
    ''' </summary>
    Private Function Get_INI_String_2( _
        ByVal A As String, ByVal B As String, ByVal C As String) As String
        Dim tmpParams() As Object = {A, B, C}
        Get_INI_String_2 = UseDLL("Get_INI_String_2", tmpParams)
    End Function

    ''' <summary>
    ''' Library instance, created on the first UseDLL call and reused for every later call.
    ''' </summary>
    Dim MLib As Object

    Private Function UseDLL(ByVal MethodName As String, ByVal MethodParams As Object) As Object

        Dim assyName As String = "mcommon"
        Dim namespaceAndClass As String = "MLib"
        ' For G_QUANOLORPath C:\A\, the library is loaded from C:\A\tools\vbs_common\mcommon.dll.
        Dim ASSY_PATH As String = G_QUANOLORPath & "tools\vbs_common"

        If IsNothing(MLib) Then

            Dim assyFullPath As String = ASSY_PATH & "\" & assyName & ".dll"
            Dim asm As System.Reflection.Assembly
            asm = System.Reflection.Assembly.LoadFrom(assyFullPath)

            ' The type is looked up as "mcommon.MLib" inside the loaded assembly.
            MLib = asm.CreateInstance(assyName & "." & namespaceAndClass)

        End If

        Dim t As Type = MLib.GetType()

        Dim m As System.Reflection.MethodInfo
        ' The lookup is by name alone, so the library method must be public and must not be
        ' overloaded.
        m = t.GetMethod(MethodName)

        ' The array elements become the method's arguments in order, so their number and types
        ' must match the library signature.
        Return m.Invoke(MLib, MethodParams)

    End Function

End Class

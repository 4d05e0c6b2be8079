' Helpers for a batch tool. They stop the work while MC-Smart is running by calling an external
' checker program, check the extensions of input, parameter and output files against lists kept in
' an INI file, pick an unused numbered file name, and read single INI values. Extension checking
' runs from CheckFileExtension through CheckFileExtensionSub1 to Get_INI_String_2, which opens and
' scans the INI file again on every lookup. The class has no fields, so its methods share no state
' and can be called in any order.
Imports System.IO
Imports System.Threading

Public Class MLib

    ''' <summary>
    ''' Returns "OK" when the checker exits with code 0, "Error" when the checker program is
    ''' missing, and "Stop" when the user confirms aborting; otherwise it keeps polling and does not
    ''' return.
    ''' </summary>
    Public Function CheckMCB2(ByVal MCB2ProcCheckExe As String, ByVal MsgBoxTitle As String) As String
        Dim ChkExe As String

        CheckMCB2 = "OK"

        If My.Computer.FileSystem.FileExists(MCB2ProcCheckExe) = False Then
            ChkExe = "●●●エラー●●●MC-Smartをチェックするプログラムがありません。"
            MsgBox(ChkExe, vbCritical + vbSystemModal, MsgBoxTitle)
            CheckMCB2 = "Error"
        Else
            Dim Counter As Integer
            ' Gives three silent retries: nonzero results count 3, 2, 1 down to 0 with a
            ' one-second pause after each, and the fourth nonzero result in a row is the first to
            ' show the dialog.
            Counter = 3
            Do
                ' Runs the checker hidden (window style 0), waits for it and stores its exit code
                ' as text in ChkExe, which is then compared with 0 through implicit conversion.
                ChkExe = CreateObject("WScript.Shell").Run(Chr(34) & MCB2ProcCheckExe & Chr(34) & " Smart.exe /check", 0, True)
                If ChkExe = 0 Then
                    Exit Do
                ElseIf Counter Then
                    Counter -= 1
                Else
                    ChkExe = MsgBox("MC-Smartが別途動作中です。" & vbCrLf & vbCrLf & _
                                    "「中止」をクリックすると処理を中止します。" & vbCrLf & vbCrLf & _
                                    "通常の操作でMC-Smartを終了してから「再試行」" & _
                                    "をクリックすると処理を続行します。" & vbCrLf & vbCrLf & _
                                    "「無視」をクリックするとMC-Smartを強制終了して処理を続行します。" & vbCrLf _
                                    , vbAbortRetryIgnore + vbSystemModal, MsgBoxTitle)
                    ' Declining the confirmation, or choosing Retry, falls through to the pause
                    ' and a new check; Counter stays 0, so every later failure prompts again.
                    If ChkExe = vbAbort Then
                        If MsgBox("処理を中止してもよろしいですか？" & vbCrLf & vbCrLf, vbYesNo + vbQuestion + vbSystemModal, MsgBoxTitle) = vbYes Then
                            CheckMCB2 = "Stop"
                            Exit Do
                        End If
                    ElseIf ChkExe = vbIgnore Then
                        If MsgBox("MC-Smartを強制終了してもよろしいですか？" & vbCrLf & vbCrLf, vbYesNo + vbQuestion + vbSystemModal, MsgBoxTitle) = vbYes Then
                            ' After the kill request the loop checks again, so the function
                            ' returns OK only once the checker then reports exit code 0.
                            CreateObject("WScript.Shell").Run(Chr(34) & MCB2ProcCheckExe & Chr(34) & " Smart.exe /kill", 0, True)
                        End If
                    End If
                End If
                Call Threading.Thread.Sleep(1000)
            Loop
        End If
    End Function

    ''' <summary>
    ''' Checks the input, parameter and output paths in that order and returns the first error
    ''' message, or "OK" when all pass; an empty array has UBound -1, so its inner loop never runs.
    ''' </summary>
    Public Function CheckFileExtension(ByVal IniFile As String, ByVal InputFilePath As String(), ByVal ParameterFilePath As String(), ByVal OutputFilePath As String()) As String
        Dim IniNameWithoutExt As String
        Dim CheckFileExtension_ErrMsg As String
        Dim UB As Integer
        Dim FileType As String
        Dim FileTypeName As String
        Dim i As Integer
        Dim k As Integer
        Dim FilePath As String

        IniNameWithoutExt = CreateObject("Scripting.FileSystemObject").GetBaseName(IniFile)

        CheckFileExtension = "OK"

        For k = 1 To 3
            If k = 1 Then
                UB = UBound(InputFilePath)
                FileType = "input"
                FileTypeName = "入力"
            ElseIf k = 2 Then
                UB = UBound(ParameterFilePath)
                FileType = "parameter"
                FileTypeName = "パラメータ"
            Else
                UB = UBound(OutputFilePath)
                FileType = "output"
                FileTypeName = "出力"
            End If

            For i = 0 To UB
                If k = 1 Then
                    FilePath = InputFilePath(i)
                ElseIf k = 2 Then
                    FilePath = ParameterFilePath(i)
                Else
                    FilePath = OutputFilePath(i)
                End If
                ' The header names the INI base name and the file role, so for settings.ini and an
                ' input path it reads 「settings」の入力ファイル.
                CheckFileExtension_ErrMsg = CheckFileExtensionSub1(FilePath, FileType, IniFile, "「" & IniNameWithoutExt & "」の" & FileTypeName & "ファイル")
                If CheckFileExtension_ErrMsg <> "OK" Then
                    CheckFileExtension = CheckFileExtension_ErrMsg
                    Exit Function
                End If
            Next i
        Next k

    End Function

    Public Function CheckFileExtensionSub1(ByVal FilePath, ByVal FileType, ByVal IniFilePath, ByVal MessageHeader) As String
        Dim ValidExt As String
        Dim InvalidExt As String
        Dim UB1 As Integer
        Dim UB2 As Integer
        Dim i As Integer
        Dim j As Integer
        Dim Ext As String
        Dim ValidExtList() As String
        Dim MsgNG As String
        Dim InvalidExtList() As String

        ' Blank paths count as unused slots and pass.
        If FilePath = "" Then
            CheckFileExtensionSub1 = "OK"
            Exit Function
        Else
            ' GetExtensionName returns the extension without its dot, and it is lowercased here,
            ' so "Data.CSV" yields "csv"; INI list entries must therefore be lowercase and have no
            ' dot to match.
            Ext = LCase(CreateObject("Scripting.FileSystemObject").GetExtensionName(FilePath))
        End If

        ' A non-empty allow list in the [file_extensions] section decides on its own; the deny
        ' list is read only when no allow list is set.
        ValidExt = Get_INI_String_2(IniFilePath, "valid_" & FileType & "_file_extensions", "file_extensions")
        If ValidExt <> "" Then
            ' Entries are split on commas without trimming, so "csv, txt" gives " txt" as the
            ' second entry, which never matches.
            ValidExtList = Split(ValidExt, ",")
            UB1 = UBound(ValidExtList)
            For i = 0 To UB1
                If Ext = ValidExtList(i) Then
                    CheckFileExtensionSub1 = "OK"
                    Exit Function
                End If
            Next i
            MsgNG = "●●●エラー●●●" & vbCrLf & vbCrLf & MessageHeader & "で使用できるファイルの拡張子は「" & ValidExt & "」です。"
            CheckFileExtensionSub1 = MsgNG
            Exit Function
        End If

        InvalidExt = Get_INI_String_2(IniFilePath, "invalid_" & FileType & "_file_extensions", "file_extensions")
        If InvalidExt <> "" Then
            InvalidExtList = Split(InvalidExt, ",")
            UB2 = UBound(InvalidExtList)
            For j = 0 To UB2
                If Ext = InvalidExtList(j) Then
                    MsgNG = "●●●エラー●●●" & vbCrLf & vbCrLf & MessageHeader & "で使用できないファイルの拡張子は「" & InvalidExt & "」です。"
                    CheckFileExtensionSub1 = MsgNG
                    Exit Function
                End If
            Next j
        End If

        CheckFileExtensionSub1 = "OK"

    End Function

    ''' <summary>
    ''' Returns the first name that does not exist yet, in the form base_NameOption_r.Extension for
    ''' r from 1 to 99, or "" when all 99 exist.
    ''' </summary>
    Public Function AutoNaming(ByVal Path As String, _
                               ByVal Extension As String, _
                               ByVal NameOption As String, _
                               ByVal DelOrgName As Boolean) As String

        Dim Name1 As String
        Dim Name2 As String
        Dim r As Integer

        r = 1

        If DelOrgName = True Then
            ' Drops the original base name: for C:\d\a.csv with NameOption out the first candidate
            ' is C:\d\out_1.csv.
            Name1 = CreateObject("Scripting.FileSystemObject").GetParentFolderName(Path) & "\"
        Else
            ' Expects Path to end with "." & Extension and cuts those Len(Extension)+1 characters:
            ' C:\d\a.csv with Extension csv gives C:\d\a_out_1.csv.
            Name1 = Left(Path, Len(Path) - Len(Extension) - 1) & "_"
        End If

        Do While r < 100
            Name2 = Name1 & NameOption & "_" & r & "." & Extension
            If My.Computer.FileSystem.FileExists(Name2) = False Then
                AutoNaming = Name2
                Exit Do
            Else
                r = r + 1
            End If
        Loop

        If r = 100 Then
            AutoNaming = ""
        End If

    End Function

    ''' <summary>
    ''' Returns the value of KeyWord in section [CategoryWord], or "" when the file, section, key or
    ''' value is missing; the first matching key line wins.
    ''' </summary>
    Public Function Get_INI_String_2(ByVal FilePath As String, _
                                     ByVal KeyWord As String, _
                                     ByVal CategoryWord As String) As String
        Dim get_str As String = ""          'KeyWordで指定した項目から取得される値
        Dim str As String                   '現在取り込んでいる行（先頭１文字）
        Dim CategoryFound As Integer        '0:未発見
        Dim i As Integer
        Dim K As Integer
        Dim StrLen1 As Integer

        'INIファイルは存在するか
        If My.Computer.FileSystem.FileExists(FilePath) = False Then
            Get_INI_String_2 = ""
        Else
            CategoryFound = 0     'False
            ' Code page 932 is Shift_JIS, so the INI file must be saved in that encoding for
            ' Japanese text to read correctly.
            Dim objFileReader As StreamReader = New StreamReader(FilePath, System.Text.Encoding.GetEncoding(932))
            Do Until objFileReader.EndOfStream = True
                Dim strLine As String = objFileReader.ReadLine()

                str = Mid(strLine, 1, 1)   'strLineの先頭１文字を取得
                ' Lines beginning with any of these six marks are comments, even inside the target
                ' section.
                If str = ";" Or str = "#" Or _
                str = "'" Or str = "$" Or _
                str = "%" Or str = "&" Then
                    'do nothing
                ElseIf InStr(strLine, "[") = 1 Then  ''カテゴリー発見
                    If CategoryFound = 0 Then  'カテゴリーが未発見なら
                        If InStr(strLine, CategoryWord) = 2 Then   '現在のカテゴリー名が探すカテゴリー名と一致
                            ' InStr finds the first "]", so the bracket must follow the name
                            ' directly: [file_extensions] matches, [file_extensions_old] does not.
                            If Len(CategoryWord) = InStr(strLine, "]") - 2 Then  '''カテゴリー名は完全一致?
                                CategoryFound = 1    'True
                            End If
                        End If
                    Else   'カテゴリー発見済みなら
                        If CategoryFound = 1 Then    'If True
                            ' Any later section header ends the scan, so keys must sit in the
                            ' first matching section.
                            Exit Do   'もう１つカテゴリーが現れたなら読み込み終了
                        End If
                    End If
                Else  'カテゴリー以外の行なら
                    If CategoryFound = 1 Then  'カテゴリー発見済みなら
                        If InStr(strLine, KeyWord) = 1 Then   'keywordが先頭にあるなら
                            i = InStr(strLine, "=")   '等号（"="）をさがす 発見した位置は？
                            If i Then   '等号が見つかったら
                                K = 1
                                ' Walks left from "=" over spaces so the key may be padded; for
                                ' "abc = x", i is 5, K stops at 2, and i-K = 3 equals Len("abc"),
                                ' which rejects longer keys that merely start with KeyWord.
                                Do While 1 <= i - K
                                    If Mid(strLine, i - K, 1) <> " " Then Exit Do
                                    K = K + 1
                                Loop
                                If Len(KeyWord) = i - K Then
                                    StrLen1 = Len(strLine)
                                    K = 1
                                    ' Skips spaces after "="; in "abc = x" K stops at 2, StrLen1
                                    ' becomes 7-5-2+1 = 1 and the value is "x"; trailing spaces
                                    ' are kept.
                                    Do While i + K <= StrLen1
                                        If Mid(strLine, i + K, 1) <> " " Then Exit Do
                                        K = K + 1
                                    Loop
                                    StrLen1 = StrLen1 - i - K + 1
                                    ' A key with nothing after "=" ends the search with an empty
                                    ' result instead of looking for a later duplicate.
                                    If StrLen1 <= 0 Then
                                        Exit Do
                                    Else
                                        get_str = Mid(strLine, i + K, StrLen1)
                                        Exit Do
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Loop
            objFileReader.Close()
            Get_INI_String_2 = get_str
        End If
    End Function

End Class

''' <summary>
''' Shows a settings dialog for a print setup run: it reads an INI file named on the command line,
''' lets the user pick a printer setup file, an imposition file, an output type and folder, and a
''' record range, and writes the choices back to that same file. Form1_Load fills the controls
''' through Get_INI_String_2, and each DLL helper goes through UseDLL, which loads mcommon.dll under
''' G_QUANOLORPath, so that path must be set before the first helper call. The setup button checks
''' both file names and runs MVP_Print_SetUp.vbs through WScript.Shell, waiting until it ends. OK
''' checks that the chosen files exist, rewrites the INI file and exits with code 0. Cancel, or a
''' close without OK, leaves G_ExitCode at 1, which Form1_FormClosing copies into the process exit
''' code.
''' </summary>
Public Class Form1

  '2013.07.03　カレントフォルダを変更してもOK ．bat　　＠MVP_Print_SetUp.vbs


  '（＊＊＊■■■フォーム読み込み）
  Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Dim COMENDLINE() As String

    ' Element 0 is the program path, so the three expected arguments sit at indexes 1 to 3. For
    ' example, "prog.exe settings.ini Title setup.x" gives UBound 3 and passes the check.
    COMENDLINE = System.Environment.GetCommandLineArgs()

    If UBound(COMENDLINE) < 3 Then
      ' With too few arguments nothing is read and G_ExitCode keeps its initial ConstError value.
      MsgBox("●●●エラー●●●引数が足りません。")
      Application.Exit()
    Else
      ' G_QUANOLORPath is two folders above the startup folder, with a trailing backslash. For
      ' example, a startup folder C:\A\B\C gives C:\A\. The DLL and the setup script are found
      ' under it.
      G_QUANOLORPath = CreateObject("Scripting.FileSystemObject").GetParentFolderName(Application.StartupPath)
      G_QUANOLORPath = CreateObject("Scripting.FileSystemObject").GetParentFolderName(G_QUANOLORPath) & "\"

      ' Argument 1 is the INI file that is read here and rewritten in EndAfterOK, argument 2 is
      ' the window title, and argument 3 is the setup file handed to AutoNaming and to the setup
      ' script.
      G_FilePath = COMENDLINE(1)
      Me.Text = COMENDLINE(2)
      G_MVPSetUpFile = COMENDLINE(3)

      ' Get_INI_String_2 takes (file, key, section), matching the [section] and key=value lines
      ' that EndAfterOK writes.
      Me.TextBoxPrinterSetUpFile.Text = Get_INI_String_2(G_FilePath, "PrinterSetUpFile", "FileInfo")
      Me.TextBoxImpositionFile.Text = Get_INI_String_2(G_FilePath, "ImpositionFile", "FileInfo")

      Me.TextBoxOutputFolder.Text = Get_INI_String_2(G_FilePath, "OutputFolder", "FolderInfo")
      ' An empty or missing OutputFolder falls back to the folder that contains the setup file
      ' from argument 3.
      If Me.TextBoxOutputFolder.Text = "" Then
        Me.TextBoxOutputFolder.Text = CreateObject("Scripting.FileSystemObject").GetParentFolderName(G_MVPSetUpFile)
      End If

      G_OutputType = Get_INI_String_2(G_FilePath, "OutputType", "OutputInfo")
      ' Any value other than "pdf" or "ps", including an empty one, is normalised to "print", so
      ' G_OutputType always holds one of these three strings after loading.
      If G_OutputType = "pdf" Then
        Call ChangeOutputFolderState(True)
        Me.RadioButtonPDF.Checked = True
      ElseIf G_OutputType = "ps" Then
        Call ChangeOutputFolderState(True)
        Me.RadioButtonPS.Checked = True
      Else
        G_OutputType = "print"
        Call ChangeOutputFolderState(False)
        Me.RadioButtonPrint.Checked = True
      End If
      ' The folder browser is seeded only here; later edits to the text box do not move its
      ' starting folder.
      Me.FolderBrowserDialogOutputFolder.SelectedPath = Me.TextBoxOutputFolder.Text

      ' Only the exact value "0" selects the record range. A missing key or any other value means
      ' all records.
      If Get_INI_String_2(G_FilePath, "AllRecords", "RecordInfo") = "0" Then
        Me.RadioButtonSelectedRecords.Checked = True
        Me.LabelStartRecord.Enabled = True
        Me.LabelEndRecord.Enabled = True
        Me.TextBoxStartRecord.Enabled = True
        Me.TextBoxEndRecord.Enabled = True
      Else
        Me.RadioButtonAllRecords.Checked = True
        Me.LabelStartRecord.Enabled = False
        Me.LabelEndRecord.Enabled = False
        Me.TextBoxStartRecord.Enabled = False
        Me.TextBoxEndRecord.Enabled = False
      End If

      ' The range boxes are filled whichever option is selected, so values kept in the file
      ' survive a switch to all records and back.
      Me.TextBoxStartRecord.Text = Get_INI_String_2(G_FilePath, "StartRecord", "RecordInfo")
      Me.TextBoxEndRecord.Text = Get_INI_String_2(G_FilePath, "EndRecord", "RecordInfo")

    End If


    ' KeyPreview lets Form1_KeyUp see key presses before the focused control does.
    Me.KeyPreview = True

  End Sub

  '（＊＊＊■■■プリンタ設定ファイル参照　ＣＬＩＣＫ）
  Private Sub ButtonRefPrinterSetUpFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefPrinterSetUpFile.Click

    ' The filter limits the dialog to the printer setup extension, and the dialog opens in the
    ' folder of the name already typed.
    Me.OpenFileDialogPrinterSetUp.Filter = "MVPプリンタ設定ファイル|*." & G_PrinterSetUpExtension
    Me.OpenFileDialogPrinterSetUp.FileName = Me.TextBoxPrinterSetUpFile.Text
    Me.OpenFileDialogPrinterSetUp.InitialDirectory = CreateObject("Scripting.FileSystemObject").GetParentFolderName(Me.TextBoxPrinterSetUpFile.Text)

    If Me.OpenFileDialogPrinterSetUp.ShowDialog() = Windows.Forms.DialogResult.OK Then

      Me.TextBoxPrinterSetUpFile.Text = Me.OpenFileDialogPrinterSetUp.FileName

    End If

  End Sub

  '（＊＊＊■■■面付設定ファイル参照　ＣＬＩＣＫ）
  Private Sub ButtonRefImpositionFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefImpositionFile.Click

    Me.OpenFileDialogImposition.Filter = "MVP面付設定ファイル|*." & G_ImpositionExtension
    Me.OpenFileDialogImposition.FileName = Me.TextBoxImpositionFile.Text
    Me.OpenFileDialogImposition.InitialDirectory = CreateObject("Scripting.FileSystemObject").GetParentFolderName(Me.TextBoxImpositionFile.Text)

    If Me.OpenFileDialogImposition.ShowDialog() = Windows.Forms.DialogResult.OK Then

      Me.TextBoxImpositionFile.Text = Me.OpenFileDialogImposition.FileName

    End If

  End Sub


  '（＊＊＊■■■プリンタ設定ファイル自動命名　ＣＬＩＣＫ）
  Private Sub ButtonAutoNamePrinterSetUpFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAutoNamePrinterSetUpFile.Click
    Call AutoNamingForThisDialog(G_PrinterSetUpExtension)
  End Sub

  '（＊＊＊■■■面付設定ファイル自動命名　ＣＬＩＣＫ）
  Private Sub ButtonAutoNameImpositionFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAutoNameImpositionFile.Click
    Call AutoNamingForThisDialog(G_ImpositionExtension)
  End Sub

  '（＊＊＊■■■自動命名）
  Private Sub AutoNamingForThisDialog(ByVal Extension As String)

    Dim WK_NewFile As String

    ' AutoNaming is given the setup file, the wanted extension and the setup file's base name. An
    ' empty result is treated as failure.
    WK_NewFile = AutoNaming(G_MVPSetUpFile, Extension, CreateObject("Scripting.FileSystemObject").GetBaseName(G_MVPSetUpFile), True)

    If WK_NewFile = "" Then
      MsgBox("自動命名できません。", MsgBoxStyle.SystemModal + MsgBoxStyle.Critical, Me.Text)
    Else
      ' Any extension other than the printer one goes to the imposition box, so only the two
      ' extensions used by the two buttons are expected here.
      If Extension = G_PrinterSetUpExtension Then
        Me.TextBoxPrinterSetUpFile.Text = WK_NewFile
      Else
        Me.TextBoxImpositionFile.Text = WK_NewFile
      End If

    End If

  End Sub

  '（＊＊＊■■■プリンタ用ファイル拡張子　ドラッグエンター）
  Private Sub TextBoxPrinterSetUpFile_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBoxPrinterSetUpFile.DragEnter

    ' Setting Copy only for file drops leaves the effect at None for any other data, so WinForms
    ' does not raise DragDrop for it.
    If e.Data.GetDataPresent(DataFormats.FileDrop) Then
      e.Effect = DragDropEffects.Copy
    End If

  End Sub

  '（＊＊＊■■■プリンタ用ファイル拡張子　ドラッグドロップ）
  Private Sub TextBoxPrinterSetUpFile_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBoxPrinterSetUpFile.DragDrop

    ' Only the first dropped path is used; any others are ignored.
    Me.TextBoxPrinterSetUpFile.Text = e.Data.GetData(DataFormats.FileDrop)(0)

  End Sub

  '（＊＊＊■■■面付用ファイル拡張子　ドラッグエンター）
  Private Sub TextBoxImpositionFile_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBoxImpositionFile.DragEnter

    If e.Data.GetDataPresent(DataFormats.FileDrop) Then
      e.Effect = DragDropEffects.Copy
    End If

  End Sub

  '（＊＊＊■■■面付用ファイル拡張子　ドラッグドロップ）
  Private Sub TextBoxImpositionFile_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBoxImpositionFile.DragDrop

    Me.TextBoxImpositionFile.Text = e.Data.GetData(DataFormats.FileDrop)(0)

  End Sub

  '（＊＊＊■■■出力先フォルダ　ドラッグエンター）
  Private Sub TextBoxOutputFolder_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBoxOutputFolder.DragEnter

    If e.Data.GetDataPresent(DataFormats.FileDrop) Then
      e.Effect = DragDropEffects.Copy
    End If

  End Sub

  '（＊＊＊■■■出力先フォルダドラッグドロップ）
  Private Sub TextBoxOutputFolder_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBoxOutputFolder.DragDrop

    ' A dropped file is accepted here as well; EndAfterOK checks FolderExists only when PDF or PS
    ' is selected.
    Me.TextBoxOutputFolder.Text = e.Data.GetData(DataFormats.FileDrop)(0)

  End Sub

  '（＊＊＊■■■設定ファイル作成　ＣＬＩＣＫ）
  Private Sub ButtonSetUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSetUp.Click
    Dim subWK_RunNo As Integer
    Dim WshShell As Object   'オブジェクト型（変数宣言）
    Dim subWK_PrintAppFile As String
    Dim subWK_bWait As Boolean

    ' Missing extensions are added and shown in the box, e.g. "C:\x\abc" becomes "C:\x\abc.mvs". A
    ' different extension stops the run, because GetExtensionName returns it without the dot and
    ' it is compared with "mvs".
    If Me.TextBoxPrinterSetUpFile.Text = "" Then
      MsgBox("プリンタ設定ファイル名が設定されていません。", MsgBoxStyle.SystemModal + MsgBoxStyle.Critical, Me.Text)
      Exit Sub
    ElseIf CreateObject("Scripting.FileSystemObject").GetExtensionName(Me.TextBoxPrinterSetUpFile.Text) = "" Then
      Me.TextBoxPrinterSetUpFile.Text = Me.TextBoxPrinterSetUpFile.Text & "." & G_PrinterSetUpExtension
    ElseIf CreateObject("Scripting.FileSystemObject").GetExtensionName(Me.TextBoxPrinterSetUpFile.Text) <> G_PrinterSetUpExtension Then
      MsgBox("プリンタ設定ファイルの拡張子は" & G_PrinterSetUpExtension & "です。", MsgBoxStyle.SystemModal + MsgBoxStyle.Critical, Me.Text)
      Exit Sub
    End If

    ' The imposition name is required here even when imposition is not used, because the script
    ' always receives it as an argument.
    If Me.TextBoxImpositionFile.Text = "" Then
      MsgBox("面付設定ファイル名が設定されていません。" & vbCrLf & "面付けの有無に関わらず面付設定ファイル名は設定しておいてください。", MsgBoxStyle.SystemModal + MsgBoxStyle.Critical, Me.Text)
      Exit Sub
    ElseIf CreateObject("Scripting.FileSystemObject").GetExtensionName(Me.TextBoxImpositionFile.Text) = "" Then
      Me.TextBoxImpositionFile.Text = Me.TextBoxImpositionFile.Text & "." & G_ImpositionExtension
    ElseIf CreateObject("Scripting.FileSystemObject").GetExtensionName(Me.TextBoxImpositionFile.Text) <> G_ImpositionExtension Then
      MsgBox("面付設定ファイルの拡張子は" & G_ImpositionExtension & "です。", MsgBoxStyle.SystemModal + MsgBoxStyle.Critical, Me.Text)
      Exit Sub
    End If

    ' Each path is wrapped in double quotes on the command line below, so a quote inside any of
    ' them would split the arguments.
    If InStr(G_MVPSetUpFile & Me.TextBoxPrinterSetUpFile.Text & Me.TextBoxImpositionFile.Text, """") > 0 Then
      MsgBox("ファイル名に使用できない文字が含まれています。", MsgBoxStyle.SystemModal + MsgBoxStyle.Critical, Me.Text)
      Exit Sub
    End If

    ' Window style 1 shows the script's window, and waiting blocks this dialog until the script
    ' ends.
    subWK_RunNo = 1  'ウィンドウ指定
    subWK_bWait = True
    subWK_PrintAppFile = G_QUANOLORPath & "tools\vbs_common\MVP_Print_SetUp.vbs"
    WshShell = CreateObject("WScript.Shell") 'プロセス起動（インスタンスの生成）

    ' The command takes the form: Wscript "<path>\tools\vbs_common\MVP_Print_SetUp.vbs" "<setup
    ' file>" pdf "<x.mvs>" "<y.idp>". The output type is not quoted. The output folder and the
    ' record range are not passed.
    WshShell.Run("Wscript " & """" & subWK_PrintAppFile & """" & " " & """" & G_MVPSetUpFile & """" & " " & G_OutputType & " " & """" & Me.TextBoxPrinterSetUpFile.Text & """" & " " & """" & Me.TextBoxImpositionFile.Text & """", subWK_RunNo, subWK_bWait)

  End Sub

  '（＊＊＊■■■出力形式　クリック）
  Private Sub RadioButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPrint.Click
    ' These handlers keep G_OutputType in step with the radio buttons for the setup command.
    ' EndAfterOK reads the Checked state instead.
    Call ChangeOutputFolderState(False)
    G_OutputType = "print"
  End Sub

  '（＊＊＊■■■出力形式　クリック）
  Private Sub RadioButtonPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPDF.Click
    Call ChangeOutputFolderState(True)
    G_OutputType = "pdf"
  End Sub

  '（＊＊＊■■■出力形式　クリック）
  Private Sub RadioButtonPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPS.Click
    Call ChangeOutputFolderState(True)
    G_OutputType = "ps"
  End Sub

  '（＊＊＊■■■出力先フォルダ参照ボタン　ＣＬＩＣＫ）
  Private Sub ButtonOutputFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOutputFolder.Click

    If Me.FolderBrowserDialogOutputFolder.ShowDialog() = Windows.Forms.DialogResult.OK Then

      Me.TextBoxOutputFolder.Text = Me.FolderBrowserDialogOutputFolder.SelectedPath

    End If

  End Sub

  '（＊＊＊■■■出力先有効無効設定）
  Private Sub ChangeOutputFolderState(ByVal Enable As Boolean)

    ' The label, text box and button are switched together. Disabling keeps the text, and
    ' EndAfterOK still writes it.
    If Enable Then

      Me.LabelOutputFolder.Enabled = True
      Me.TextBoxOutputFolder.Enabled = True
      Me.ButtonOutputFolder.Enabled = True

    Else

      Me.LabelOutputFolder.Enabled = False
      Me.TextBoxOutputFolder.Enabled = False
      Me.ButtonOutputFolder.Enabled = False

    End If

  End Sub

  '（＊＊＊■■■すべてのレコード　クリック）
  Private Sub RadioButtonAllRecords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonAllRecords.Click
    ' Disabling the range fields keeps their text, which is still saved as StartRecord and
    ' EndRecord.
    Me.LabelStartRecord.Enabled = False
    Me.LabelEndRecord.Enabled = False
    Me.TextBoxStartRecord.Enabled = False
    Me.TextBoxEndRecord.Enabled = False
  End Sub

  '（＊＊＊■■■範囲指定　クリック）
  Private Sub RadioButtonSelectedRecords_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSelectedRecords.Click
    Me.LabelStartRecord.Enabled = True
    Me.LabelEndRecord.Enabled = True
    Me.TextBoxStartRecord.Enabled = True
    Me.TextBoxEndRecord.Enabled = True
  End Sub

  '（＊＊＊■■■ＯＫボタン）
  Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
    Call EndAfterOK()
  End Sub

  '（＊＊＊■■■キャンセルボタン）
  Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
    Call EndAfterCancel()
  End Sub

  '（＊＊＊■■■キーアップ）
  Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
    If e.KeyCode = Keys.Enter Then

    ElseIf e.KeyCode = Keys.Escape Then
      Exit Sub
    End If

  End Sub

  '（＊＊＊■■■ＯＫ後のフォーム終了）
  Private Sub EndAfterOK()
    Dim FileWriter As System.IO.StreamWriter

    ' The output folder must exist only for PDF or PS. For printing, any folder text is saved
    ' unchecked.
    If Me.RadioButtonPDF.Checked Or Me.RadioButtonPS.Checked Then
      If CreateObject("Scripting.FileSystemObject").FolderExists(Me.TextBoxOutputFolder.Text) = False Then
        MsgBox("出力先フォルダがありません。", MsgBoxStyle.SystemModal + MsgBoxStyle.Critical, Me.Text)
        Exit Sub
      End If
    End If

    ' A name without an extension gets it before its existence is checked.
    If Me.TextBoxPrinterSetUpFile.Text <> "" And CreateObject("Scripting.FileSystemObject").GetExtensionName(Me.TextBoxPrinterSetUpFile.Text) = "" Then
      Me.TextBoxPrinterSetUpFile.Text = Me.TextBoxPrinterSetUpFile.Text & "." & G_PrinterSetUpExtension
    End If
    ' An empty name also fails this existence test, so an empty printer setup file blocks OK.
    If Not My.Computer.FileSystem.FileExists(Me.TextBoxPrinterSetUpFile.Text) Then
      MsgBox("プリンタ設定ファイルが作成されていません。", MsgBoxStyle.SystemModal + MsgBoxStyle.Critical, Me.Text)
      Exit Sub
    ElseIf CreateObject("Scripting.FileSystemObject").GetExtensionName(Me.TextBoxPrinterSetUpFile.Text) <> G_PrinterSetUpExtension Then
      MsgBox("プリンタ設定ファイルの拡張子は" & G_PrinterSetUpExtension & "です。", MsgBoxStyle.SystemModal + MsgBoxStyle.Critical, Me.Text)
      Exit Sub
    End If

    ' The printer setup file is read as an INI file. Only bImps = "1" in its "面付け" section makes
    ' the imposition file mandatory; otherwise that name is saved without being checked.
    If Get_INI_String_2(Me.TextBoxPrinterSetUpFile.Text, "bImps", "面付け") = "1" Then

      If Me.TextBoxImpositionFile.Text <> "" And CreateObject("Scripting.FileSystemObject").GetExtensionName(Me.TextBoxImpositionFile.Text) = "" Then
        Me.TextBoxImpositionFile.Text = Me.TextBoxImpositionFile.Text & "." & G_ImpositionExtension
      End If
      If Me.TextBoxImpositionFile.Text = "" Or Not My.Computer.FileSystem.FileExists(Me.TextBoxImpositionFile.Text) Then
        MsgBox("面付設定ファイルが作成されていません。", MsgBoxStyle.SystemModal + MsgBoxStyle.Critical, Me.Text)
        Exit Sub
      ElseIf CreateObject("Scripting.FileSystemObject").GetExtensionName(Me.TextBoxImpositionFile.Text) <> G_ImpositionExtension Then
        MsgBox("面付設定ファイルの拡張子は" & G_ImpositionExtension & "です。", MsgBoxStyle.SystemModal + MsgBoxStyle.Critical, Me.Text)
        Exit Sub
      End If

    End If

    ' Any failed check above returns before this point, leaving the file untouched and the form
    ' open. The file is overwritten, not appended to, in code page 932.
    FileWriter = New System.IO.StreamWriter(G_FilePath, False, System.Text.Encoding.GetEncoding(932))
    ' The sections and keys written here are the same ones Form1_Load reads, so the next run
    ' restores these choices.
    FileWriter.WriteLine("[FileInfo]")
    FileWriter.WriteLine("PrinterSetUpFile=" & Me.TextBoxPrinterSetUpFile.Text)
    FileWriter.WriteLine("ImpositionFile=" & Me.TextBoxImpositionFile.Text)

    FileWriter.WriteLine("[OutputInfo]")
    If Me.RadioButtonPDF.Checked Then
      FileWriter.WriteLine("OutputType=pdf")
    ElseIf Me.RadioButtonPS.Checked Then
      FileWriter.WriteLine("OutputType=ps")
    Else
      FileWriter.WriteLine("OutputType=print")
    End If

    FileWriter.WriteLine("[FolderInfo]")
    FileWriter.WriteLine("OutputFolder=" & Me.TextBoxOutputFolder.Text)

    FileWriter.WriteLine("[RecordInfo]")
    If Me.RadioButtonAllRecords.Checked Then
      FileWriter.WriteLine("AllRecords=1")
    Else
      FileWriter.WriteLine("AllRecords=0")
    End If
    FileWriter.WriteLine("StartRecord=" & Me.TextBoxStartRecord.Text)
    FileWriter.WriteLine("EndRecord=" & Me.TextBoxEndRecord.Text)

    ' Closing flushes the written lines to disk before the process exits.
    FileWriter.Close()

    ' The exit code is set before exiting because Form1_FormClosing copies it into the process exit
    ' code. "0" means OK.
    G_ExitCode = ConstOK
    Application.Exit()

  End Sub

  '（＊＊＊■■■キャンセル後のフォーム終了）
  Private Sub EndAfterCancel()

    ' Cancel writes nothing to the settings file.
    G_ExitCode = ConstError
    Application.Exit()

  End Sub

  '（■■■フォームクローズ）
  Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    ' Environment.ExitCode is an Integer, so the string "0" or "1" is converted implicitly to 0 or
    ' 1. Closing the window without OK also runs this with the default ConstError.
    System.Environment.ExitCode = G_ExitCode
  End Sub

  '■■■DLL共通クラスの関数群 ============================================================
  '***** 関数：DLL使用 CheckMCB2 *****
  Private Function CheckMCB2(ByVal A As String, ByVal B As String) As String
    ' The parameters are packed in the order the DLL method expects, because UseDLL passes the
    ' array straight to Invoke.
    Dim MethodParams() As Object = {A, B}
    Return UseDLL("CheckMCB2", MethodParams)
  End Function

  '***** 関数：DLL使用 CheckFileExtension *****
  Private Function CheckFileExtension(ByVal A As String, ByVal B As Object, ByVal C As Object, ByVal D As Object) As String
    Dim MethodParams() As Object = {A, B, C, D}
    Return UseDLL("CheckFileExtension", MethodParams)
  End Function

  '***** 関数：DLL使用 AutoNaming *****
  Private Function AutoNaming(ByVal A As String, ByVal B As String, ByVal C As String, ByVal D As Boolean) As String
    Dim MethodParams() As Object = {A, B, C, D}
    Return UseDLL("AutoNaming", MethodParams)
  End Function

  '***** 関数：DLL使用 Get_INI_String_2 *****
  Private Function Get_INI_String_2(ByVal A As String, ByVal B As String, ByVal C As String) As String
    Dim MethodParams() As Object = {A, B, C}
    Return UseDLL("Get_INI_String_2", MethodParams)
  End Function

  '***** 関数：DLL使用 *****
  Private G_MCommonObject 'インスタンス格納変数
  ''' <summary>
  ''' Loads mcommon.dll from tools\vbs_common under G_QUANOLORPath once and keeps the MLib instance
  ''' in G_MCommonObject. Each call then invokes the named public method by reflection, and every
  ''' helper above goes through here.
  ''' </summary>
  Private Function UseDLL(ByVal MethodName As String, ByVal MethodParams As Object) As Object

    Dim DllNamespace, DllClass, DllDir, DllFile As String
    Dim MethodInfo As System.Reflection.MethodInfo

    DllNamespace = "mcommon"
    DllClass = "MLib"
    DllDir = G_QUANOLORPath & "tools\vbs_common"

    ' The DLL is loaded on the first helper call, which is the first Get_INI_String_2 in
    ' Form1_Load. G_QUANOLORPath is already set at that point.
    If IsNothing(G_MCommonObject) Then
      DllFile = DllDir & "\" & DllNamespace & ".dll"
      G_MCommonObject = System.Reflection.Assembly.LoadFrom(DllFile).CreateInstance(DllNamespace & "." & DllClass)
    End If

    ' GetMethod looks the method up by name alone, so if MLib has several overloads with this name
    ' it throws AmbiguousMatchException.
    MethodInfo = G_MCommonObject.GetType().GetMethod(MethodName)
    Return MethodInfo.Invoke(G_MCommonObject, MethodParams)

  End Function

  '■■■変数定義■■■=========================================================================
  '（＊＊＊■■■変数定義）
  Private G_FilePath As String           'コマンドライン引数
  Private G_JustAfterErrorDialog As Boolean = False   'エラーダイアログの直後か
  ''' <summary>
  ''' Ends with a backslash, so paths are joined by plain concatenation, as in "tools\vbs_common".
  ''' </summary>
  Private G_QUANOLORPath As String
  ''' <summary>
  ''' Extensions are stored without the dot, matching what GetExtensionName returns, e.g. "a.mvs"
  ''' gives "mvs".
  ''' </summary>
  Private G_PrinterSetUpExtension As String = "mvs"
  Private G_ImpositionExtension As String = "idp"
  Private G_MVPSetUpFile As String
  ''' <summary>
  ''' Holds "pdf", "ps" or "print" and is passed unquoted to the setup script.
  ''' </summary>
  Private G_OutputType As String

  '終了コード
  Private Const ConstOK As String = "0"
  Private Const ConstError As String = "1"
  ''' <summary>
  ''' Starts as ConstError, so only the OK path in EndAfterOK produces exit code 0.
  ''' </summary>
  Private G_ExitCode As String = ConstError

End Class

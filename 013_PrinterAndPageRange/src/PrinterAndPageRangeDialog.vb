Public Class PrinterAndPageRangeDialog

#Region "フォームイベント"
    ''' <summary>
    ''' DLLのロード時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private FilePath As String
    Private Sub PrinterAndPageRangeDialogLoaded(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'プリンタリストのインスタンス生成
        Dim sc As Object = GetObject("winmgmts:")
        Dim printerList = sc.ExecQuery("select * from Win32_Printer")
        'プリンタ選択コンボボックス初期化
        Dim PageRange As String
        Dim SelectedPrinterName As String

        SelectedPrinterName = "" '指定ファイルから読み込んだプリンタ名を一旦保持
        PageRange = "ALL" '初期値
        'コマンドラインパラメータからファイルの置いてあるフォルダ取得
        Dim paramAr() As String
        paramAr = System.Environment.GetCommandLineArgs()
        ' Element 0 is the program path, so the settings file path has to be element 1.
        If UBound(paramAr) < 1 Then
            MsgBox("●●●エラー●●●引数にプリンタ指定ファイルのフルパスを指定してください。")
            Application.Exit()
        Else
            FilePath = paramAr(1)
            ' If the file is missing, the defaults are shown and the file is created when OK is
            ' pressed.
            If My.Computer.FileSystem.FileExists(FilePath) Then
                Call GetPrinterNameAndPageRangeFromFile(FilePath, SelectedPrinterName, PageRange)
            End If

            ComboBoxPrinter.Text = "プリンタを選択してください"

            For Each s In printerList
                ComboBoxPrinter.Items.Add(s.Name)
                ' The saved printer is preselected only on an exact name match. Otherwise the
                ' prompt text stays, and OK with it fails the check.
                If SelectedPrinterName = s.Name Then
                    ComboBoxPrinter.Text = s.Name
                End If
            Next

            ' Any value other than "ALL", including an empty line, is shown as a page range.
            If PageRange = "ALL" Then
                rbAllPage.Checked = True
                rbPageRange.Checked = False
                Label2.Enabled = False
                TextBoxPageRange.Text = ""
                TextBoxPageRange.Enabled = False
            Else
                rbAllPage.Checked = False
                rbPageRange.Checked = True
                Label2.Enabled = True
                TextBoxPageRange.Text = PageRange
                TextBoxPageRange.Enabled = True
            End If
        End If

        ' Needed so this form gets KeyUp before the focused control. Enter means OK and Escape
        ' means Cancel from any field.
        Me.KeyPreview = True
    End Sub
#End Region

#Region "ファイル"
    ''' <summary>
    ''' 前回設定されたファイルからプリンタ、ページ範囲の情報を読み込む
    ''' </summary>
    ''' <param name="File">ファイルのパス</param>
    ''' <param name="PrinterName">前回設定値が設定される</param>
    ''' <remarks></remarks>
    Private Sub GetPrinterNameAndPageRangeFromFile(ByVal File As String, ByRef PrinterName As String, ByRef PageRange As String)
        Dim IsPrinterDeclared As Boolean = False
        Dim sr As System.IO.StreamReader
        Dim s As String
        sr = New System.IO.StreamReader(File, System.Text.Encoding.GetEncoding(932))
        Do Until sr.EndOfStream = True
            s = sr.ReadLine()
            ' Lines may come in any order and unknown lines are skipped. Each keyword takes the
            ' following line as its value, and a later repeat of a keyword wins.
            If s = "PrinterName" Then '最初の1行目はこの行のはず
                IsPrinterDeclared = True
                If Not sr.EndOfStream() Then
                    PrinterName = sr.ReadLine()
                Else
                    '空のファイルだった
                End If
            ElseIf s = "PageRange" Then '3行目はこの行のはず
                If Not sr.EndOfStream() Then
                    PageRange = sr.ReadLine()
                End If
            End If
        Loop
        sr.Close()

        ' A file without a PrinterName line is refused, even if it has PageRange.
        If IsPrinterDeclared = False Then
            MsgBox("●●●エラー●●●プリンタ指定ファイルではありません。")
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' 選択されたプリンタ、ページ範囲をファイルに書き込む
    ''' </summary>
    ''' <param name="File">ファイルのパス</param>
    ''' <param name="SelectedPrinter">選択されたプリンタ</param>
    ''' <remarks>ページ範囲は、このクラス内でページ範囲を見て決める</remarks>
    Private Sub WritePrinterAndPageRange(ByVal File As String, ByVal SelectedPrinter As String, ByVal PageRange As String)
        ' False overwrites the whole file. Code page 932 matches the reader, so printer names
        ' survive the round trip.
        Dim sw As New System.IO.StreamWriter(File, False, System.Text.Encoding.GetEncoding(932))
        sw.WriteLine("PrinterName")
        sw.WriteLine(SelectedPrinter)
        If rbAllPage.Checked = True Then
            PageRange = "ALL"
        Else
            PageRange = TextBoxPageRange.Text
            ' The typed range is written as is. Only an empty box falls back to "ALL".
            If PageRange = "" Then '自分でページ範囲を指定した場合ですら、中身が空であったら初期値に置き換える
                PageRange = "ALL"
            End If
        End If
        sw.WriteLine("PageRange")
        sw.WriteLine(PageRange)
        sw.Close()
    End Sub
#End Region

#Region "ボタン"
    ''' <summary>
    ''' コンボボックス切替の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ComboBoxPrinterChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxPrinter.SelectedIndexChanged
        '今のところ特になにもしない
    End Sub

    ''' <summary>
    ''' OKボタン押下
    ''' </summary>
    ''' <param name="sender">イベント発生元</param>
    ''' <param name="e">イベントパラメータ</param>
    ''' <remarks></remarks>
    Private Sub btnOKClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Call EndAfterOK()
    End Sub

    ''' <summary>
    ''' キャンセルボタン押下
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancelClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Call EndAfterCancel()
    End Sub
#End Region

#Region "テキストボックスオブジェクト"
    ''' <summary>
    ''' ページ範囲指定テキストボックス変更時のイベントハンドラ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TextBoxPageRangeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxPageRange.TextChanged
        '初期は空欄で、何も書かなければ全てのページが印刷範囲となるからイベントハンドラは役目を果たさない。
    End Sub
#End Region

#Region "ラジオボタン"
    ''' <summary>
    ''' すべてのページのラジオボタンが切り替わったときの処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rbAllPageChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAllPage.CheckedChanged
        Label2.Enabled = False
        TextBoxPageRange.Enabled = False
    End Sub

    ''' <summary>
    ''' ページ範囲指定のラジオボタンが切り替わったときの処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub rbPageRangeChecked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPageRange.CheckedChanged
        Label2.Enabled = True
        TextBoxPageRange.Enabled = True
    End Sub
#End Region

#Region "キー操作"
    ''' <summary>
    ''' キー押上時のイベントハンドラ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private JustAfterErrorDialog As Boolean = False

    ''' <summary>
    ''' Ignores the first KeyUp after the invalid-printer box, whatever the key, and only clears the
    ''' flag, unless Form1_KeyDown saw that key go down on this form. The key release that closes
    ''' that box would otherwise reach this form and run the OK check again at once.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If JustAfterErrorDialog = False Then
            If e.KeyCode = System.Windows.Forms.Keys.Enter Then
                Call EndAfterOK()
            ElseIf e.KeyCode = System.Windows.Forms.Keys.Escape Then
                Call EndAfterCancel()
            End If
        Else
            JustAfterErrorDialog = False
        End If
    End Sub

    ''' <summary>
    ''' A key that goes down on this form did not close the invalid-printer box, so its KeyUp counts,
    ''' also after that box was closed with the mouse.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        JustAfterErrorDialog = False
    End Sub
#End Region

#Region "終了処理"
    ''' <summary>
    ''' OKボタンを押し、終了する場合の共通処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EndAfterOK()
        '選択されたプリンタが本当に存在しているか、もう一度チェック
        Dim sc As Object = GetObject("winmgmts:") 'コンボボックスの名前が正しいものか、いまだに存在しているか確認する
        ' Printers are queried again because one may have been removed while the dialog was open.
        ' The combo text can also be typed freely, so it may match no printer at all.
        Dim printerList = sc.ExecQuery("select * from Win32_Printer")
        Dim Success As Boolean = False
        For Each p In printerList
            If p.Name = ComboBoxPrinter.Text Then
                Success = True
            End If
        Next
        If Not Success Then
            MsgBox("●●●エラー●●●無効なプリンタ名です。")
            ' Arms the KeyUp skip. The dialog stays open so the user can pick another printer.
            JustAfterErrorDialog = True
        Else
            ' The file is written only after the printer check passes. Cancel and Escape never
            ' touch it.
            Call WritePrinterAndPageRange(FilePath, ComboBoxPrinter.Text, TextBoxPageRange.Text)
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' キャンセルボタンを押し、終了する場合の共通処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EndAfterCancel()
        Application.Exit()
    End Sub
#End Region

End Class

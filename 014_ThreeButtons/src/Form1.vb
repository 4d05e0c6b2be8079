''' <summary>
''' Lets the user choose one of three buttons and records the choice in a status file whose full
''' path is the first command-line argument. Load reads the path, each button stores its status word
''' and exits, and FormClosing then writes that word, defaulting to "Close", overwriting the file in
''' code page 932.
''' </summary>
Public Class Form1

    Private G_FilePath As String = ""                       'ステータスファイルのフルパス
    Private G_ButtonStatus As String = ""                   '押されたボタンを識別

    ''' <summary>
    ''' 各ボタンのクリックで発生するイベント
    ''' </summary>
    ''' <param name="sender">未使用</param>
    ''' <param name="e">未使用</param>
    Private Sub Button1Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '押されたボタンの種類に応じてステータスを変更
        G_ButtonStatus = "Stop"

        'アプリケーション終了
        Application.Exit()
    End Sub
    Private Sub Button2Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '押されたボタンの種類に応じてステータスを変更
        G_ButtonStatus = "Close"

        'アプリケーション終了
        Application.Exit()
    End Sub
    Private Sub Button3Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '押されたボタンの種類に応じてステータスを変更
        G_ButtonStatus = "NonDisp"

        'アプリケーション終了
        Application.Exit()
    End Sub

    ''' <summary>
    ''' フォーム読込完了イベント
    ''' </summary>
    Private Sub Form1Loaded(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ArrayArgs() As String = System.Environment.GetCommandLineArgs()

        ' GetCommandLineArgs puts the executable path at index 0, so an upper bound below 1 means
        ' no status-file path was passed.
        If UBound(ArrayArgs) < 1 Then
            MsgBox("●●●エラー●●●引数にステータスファイルのフルパスを指定してください。")
            'アプリケーション終了
            Application.Exit()
        Else
            G_FilePath = ArrayArgs(1)
        End If

    End Sub

    ''' <summary>
    ''' フォーム閉じるイベント
    ''' </summary>
    ''' <param name="sender">未使用</param>
    ''' <param name="e">未使用</param>
    Private Sub Form1Closing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' With no path from load, nothing is written, so exiting after the error message leaves no
        ' file.
        If G_FilePath <> "" Then
            ' Closing without any button, such as from the title bar, is recorded like Button2.
            If G_ButtonStatus = "" Then
                G_ButtonStatus = "Close"
            End If
            'ファイルにボタンのステータスを出力
            Dim statusWriter As New System.IO.StreamWriter(G_FilePath, False, System.Text.Encoding.GetEncoding(932))
            statusWriter.WriteLine(G_ButtonStatus)
            statusWriter.Close()
        End If

    End Sub

End Class

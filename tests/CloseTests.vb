Imports System.IO
Imports Xunit

''' <summary>The dialogs that report how they were closed in a file.</summary>
Public Class CloseTests

    <Fact>
    Public Sub StopDialog_Escape_writes_the_stop_file()
        Dim Folder As String = NewFolder()
        Dim Message As String = WriteIni(Folder, "message.txt", "処理中です")
        Dim StopFile As String = Path.Combine(Folder, "stop.txt")

        Start("StopDialog", "停止確認", Message, StopFile)
        Window("停止確認")
        Keys("Escape")
        ' ExitCode only waits here for the dialog to end, failing after 20 s. Its value is not
        ' checked, only what the stop file holds.
        ExitCode()
        Assert.Equal({"Stop"}, ReadIni(StopFile))
    End Sub

    <Theory>
    <InlineData("停止", "Stop")>
    <InlineData("閉じる", "Close")>
    <InlineData("非表示", "NonDisp")>
    Public Sub ThreeButtons_write_the_pressed_status(ByVal Button As String, ByVal Status As String)
        ' Each data row gets a fresh folder, so the status file cannot exist beforehand and its
        ' single line is what the pressed button wrote.
        Dim StatusFile As String = Path.Combine(NewFolder(), "status.txt")

        Start("ThreeButtons", StatusFile)
        Window("RunMultiQUANOLOR")
        Press(Button)
        ExitCode()
        Assert.Equal({Status}, ReadIni(StatusFile))
    End Sub

End Class

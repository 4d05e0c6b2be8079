Imports System.IO
Imports System.Threading
Imports Xunit

''' <summary>005: the log viewer shows its window and consumes each log file written; without its arguments it says so and ends.</summary>
Public Class LogViewerTests

    <Fact>
    Public Sub Log_files_are_consumed_while_the_window_stays_open()
        Dim LogFile As String = Path.Combine(NewFolder(), "run.log")

        ' The last argument is the window title that Window waits for. The two numbers are passed
        ' as the viewer expects them.
        Start("WindowsApplication1", LogFile, "1", "10", "ログ表示")
        Window("ログ表示")
        For Each Text As String In {"一行目", "二行目"}
            WriteIni(Path.GetDirectoryName(LogFile), "run.log", Text)
            Dim Waited As Integer = 0
            ' The test polls every 250 ms for up to 10 s until the viewer has deleted the file.
            ' The assert after the loop fails if the file is still there.
            Do While File.Exists(LogFile) AndAlso Waited < 10000
                Thread.Sleep(250)
                Waited += 250
            Loop
            Assert.False(File.Exists(LogFile))
        Next
        Assert.NotEqual("", Find("ログ表示"))
        ' EndedWithin kills the viewer if it has not ended. A False result therefore both checks
        ' that it stayed open and cleans it up.
        Assert.False(EndedWithin(1000))
    End Sub

    <Fact>
    Public Sub Missing_argument_is_reported_and_the_viewer_ends()
        Dim LogFile As String = WriteIni(NewFolder(), "run.log", "一行目")

        ' The title argument is left out. The viewer then shows a message named after the program
        ' and must end without consuming the log file.
        Start("WindowsApplication1", LogFile, "1", "10")
        Window("WindowsApplication1")
        Press("OK")
        Assert.True(EndedWithin(5000))
        Assert.True(File.Exists(LogFile))
    End Sub

End Class

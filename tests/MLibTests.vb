Imports System.Diagnostics
Imports System.IO
Imports System.Threading.Tasks
Imports Xunit

''' <summary>mcommon's MLib, called in-process as a caller does.</summary>
Public Class MLibTests

    ''' <summary>
    ''' xUnit creates a new instance of the test class for each test, so each test gets its own
    ''' MLib.
    ''' </summary>
    Private ReadOnly Common As New mcommon.MLib()

    <Fact>
    Public Sub Get_INI_String_2_reads_the_first_exact_key_of_the_exact_section()
        ' The names [file_extensionsX] and keyX check that matching is exact, and ";key" is a
        ' comment line. "key  =  value " must give "value ": the spaces around "=" go but the
        ' trailing space stays. The later key=second is never reached.
        Dim Ini As String = WriteIni(NewFolder(), "settings.ini", "[file_extensionsX]", "key=wrong section", "[file_extensions]",
                                     ";key=comment", "keyX=longer key", "key  =  value ", "key=second", "empty=", "empty=later",
                                     "[next]", "after=x")
        Assert.Equal("value ", Common.Get_INI_String_2(Ini, "key", "file_extensions"))
        ' "empty=" comes first, so its empty value is returned, not "later".
        Assert.Equal("", Common.Get_INI_String_2(Ini, "empty", "file_extensions"))
        ' The key "after" lies in [next], so it is not found in file_extensions.
        Assert.Equal("", Common.Get_INI_String_2(Ini, "after", "file_extensions"))
        ' A missing file gives an empty string rather than an exception.
        Assert.Equal("", Common.Get_INI_String_2(Ini & ".missing", "key", "file_extensions"))
    End Sub

    <Fact>
    Public Sub AutoNaming_gives_the_first_free_name_in_either_form()
        Dim Folder As String = NewFolder()
        Dim Job As String = WriteIni(Folder, "job.nc", "")
        WriteIni(Folder, "job_OPT_1.nc", "")
        ' job_OPT_1.nc already exists, so the first free number is 2.
        Assert.Equal(Path.Combine(Folder, "job_OPT_2.nc"), Common.AutoNaming(Job, "nc", "OPT", False))
        ' With True the base name is dropped and the folder is joined with a backslash. OPT_1.nc
        ' is free, so the number is 1.
        Assert.Equal(Folder & "\OPT_1.nc", Common.AutoNaming(Job, "nc", "OPT", True))

        For r As Integer = 2 To 99
            WriteIni(Folder, "job_OPT_" & r & ".nc", "")
        Next
        ' With numbers 1 to 99 all taken, the result is an empty string and not a name numbered
        ' 100.
        Assert.Equal("", Common.AutoNaming(Job, "nc", "OPT", False))
    End Sub

    <Fact>
    Public Sub CheckFileExtension_applies_the_valid_list_first_then_the_invalid_list()
        Dim Ini As String = WriteIni(NewFolder(), "job.ini", "[file_extensions]", "valid_input_file_extensions=nc,txt",
                                     "invalid_input_file_extensions=nc", "invalid_parameter_file_extensions=exe,bat")
        ' b.NC passes although nc is also on the invalid input list: the valid list decides, case
        ' is ignored, and the empty entry causes no failure.
        Assert.Equal("OK", Common.CheckFileExtension(Ini, {"/a/b.NC", ""}, {"/a/p.ini"}, {"/a/o.exe"}))
        ' The bad input extension is the one reported, although p.bat is also invalid. The message
        ' names the INI's base name, job, and the allowed list.
        Assert.EndsWith("「job」の入力ファイルで使用できるファイルの拡張子は「nc,txt」です。",
                        Common.CheckFileExtension(Ini, {"/a/b.csv"}, {"/a/p.bat"}, {""}))
        ' With the input accepted, the parameter file p.bat fails against the invalid parameter
        ' list.
        Assert.EndsWith("「job」のパラメータファイルで使用できないファイルの拡張子は「exe,bat」です。",
                        Common.CheckFileExtension(Ini, {"/a/b.txt"}, {"/a/p.bat"}, {""}))
    End Sub

    <Fact>
    Public Sub CheckMCB2_reports_a_missing_checker_and_checks_for_the_process()
        ' The built ProcCheck stub serves as the checker program.
        Dim Checker As String = Path.Combine(Root, "out", "bin", "ProcCheck", "ProcCheck.exe")

        ' The checks run aside, so that a dialog nobody answers fails the test instead of hanging it.
        Dim Result As Task(Of String) = Task.Run(Function() Common.CheckMCB2(Checker & ".missing", "CheckMCB2"))
        ' A missing checker raises a message box; Press answers its OK so that CheckMCB2 can
        ' return Error.
        Press("OK")
        Assert.True(Result.Wait(30000))
        Assert.Equal("Error", Result.Result)
        ' While no Smart.exe process runs, the check passes without any dialog, so it can be
        ' called directly.
        Assert.Equal("OK", Common.CheckMCB2(Checker, "CheckMCB2"))

        ' A process named Smart.exe runs: after three silent retries the user aborts.
        Dim Smart As String = Path.Combine(NewFolder(), "Smart.exe")
        ' A copy of sleep named Smart.exe gives a process whose /proc name is Smart.exe, which is
        ' short enough for the 15-character limit.
        File.Copy("/bin/sleep", Smart)
        Using Running As Process = Process.Start(Smart, "60")
            Result = Task.Run(Function() Common.CheckMCB2(Checker, "CheckMCB2"))
            ' After the silent retries, Abort and then Yes answer the two dialogs that follow, and
            ' CheckMCB2 returns Stop.
            Press("Abort")
            Press("Yes")
            Assert.True(Result.Wait(30000))
            Assert.Equal("Stop", Result.Result)
            ' Without this, the sleep would go on for its full 60 s.
            Running.Kill()
        End Using
    End Sub

End Class

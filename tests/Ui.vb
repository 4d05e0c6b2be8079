Imports System.Diagnostics
Imports System.IO
Imports System.Text
Imports System.Threading
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts a built part under Mono as a user does and drives its window with xdotool on the X
''' display in DISPLAY. Mono gives the form and each control an X window named by its text.
''' </summary>
Public Module Ui

    Public ReadOnly Sjis As Encoding = Encoding.GetEncoding(932)
    Public ReadOnly Root As String = FindRoot()
    Private LastProgram As Process
    Private Errors As StringBuilder

    Private Function FindRoot() As String
        Dim Dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(Dir, "stubs"))
            Dir = Path.GetDirectoryName(Dir.TrimEnd("/"c))
        Loop
        Return Dir
    End Function

    ''' <summary>Starts a part, ending the one a failed test left running first.</summary>
    Public Function Start(ByVal Part As String, ByVal ParamArray Args() As String) As Process
        If LastProgram IsNot Nothing AndAlso Not LastProgram.HasExited Then LastProgram.Kill()
        Dim Info As New ProcessStartInfo("mono")
        Info.Arguments = """" & Path.Combine(Root, "out", "bin", Part, Part & ".exe") & """"
        For Each Arg As String In Args
            Info.Arguments &= " """ & Arg & """"
        Next
        Info.UseShellExecute = False
        Info.EnvironmentVariables("MONO_IOMAP") = "all"
        Info.RedirectStandardError = True
        Errors = New StringBuilder()
        LastProgram = Process.Start(Info)
        AddHandler LastProgram.ErrorDataReceived, Sub(Sender, E) Errors.AppendLine(E.Data)
        LastProgram.BeginErrorReadLine()
        Return LastProgram
    End Function

    ''' <summary>Waits up to 20 s for a visible window whose text starts with Text.</summary>
    Public Function Find(ByVal Text As String, Optional ByVal Exact As Boolean = True) As String
        For Attempt As Integer = 1 To 40
            Dim Ids() As String = Xdotool("search --onlyvisible --name """"").Split({ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            Dim Names() As String = Xdotool("search --onlyvisible --name """" getwindowname %@").Split({ControlChars.Lf})
            For i As Integer = 0 To Math.Min(Ids.Length, Names.Length) - 1
                If Names(i) = Text OrElse (Not Exact AndAlso Names(i).StartsWith(Text)) Then Return Ids(i)
            Next
            Thread.Sleep(500)
        Next
        Assert.True(False, "no window " & Text & If(LastProgram.HasExited, ", the program ended with " & LastProgram.ExitCode & ": " & Errors.ToString(), ""))
        Return ""
    End Function

    ''' <summary>Waits for the form whose title starts with Title and gives it the keyboard.</summary>
    Public Function Window(ByVal Title As String) As String
        Dim Found As String = Find(Title, False)
        Thread.Sleep(700)
        Xdotool("windowfocus " & Found)
        Thread.Sleep(300)
        Return Found
    End Function

    ''' <summary>Clicks the visible control whose text is Text.</summary>
    Public Sub Press(ByVal Text As String)
        Xdotool("mousemove --window " & Find(Text) & " 8 8 click 1")
        Thread.Sleep(500)
    End Sub

    Public Sub Keys(ByVal ParamArray Names() As String)
        For Each Name As String In Names
            Xdotool("key " & Name)
            Thread.Sleep(300)
        Next
    End Sub

    Public Sub TypeText(ByVal Text As String)
        Xdotool("type --delay 50 """ & Text & """")
        Thread.Sleep(300)
    End Sub

    ''' <summary>Waits for the program to end and returns its exit code.</summary>
    Public Function ExitCode(ByVal Program As Process) As Integer
        If Not Program.WaitForExit(20000) Then
            Program.Kill()
            Assert.True(False, "the program did not end")
        End If
        Return Program.ExitCode
    End Function

    Public Function Xdotool(ByVal Args As String) As String
        Dim Info As New ProcessStartInfo("timeout", "20 xdotool " & Args)
        Info.UseShellExecute = False
        Info.RedirectStandardOutput = True
        Info.StandardOutputEncoding = Encoding.UTF8
        Using Tool As Process = Process.Start(Info)
            Dim Output As String = Tool.StandardOutput.ReadToEnd()
            Tool.WaitForExit()
            Return Output
        End Using
    End Function

    Public Function NewFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "dlgtest-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    Public Function WriteIni(ByVal Folder As String, ByVal Name As String, ByVal ParamArray Lines() As String) As String
        Dim File As String = Path.Combine(Folder, Name)
        IO.File.WriteAllText(File, String.Join(vbCrLf, Lines) & vbCrLf, Sjis)
        Return File
    End Function

    Public Function ReadIni(ByVal File As String) As String()
        Return IO.File.ReadAllLines(File, Sjis)
    End Function

End Module

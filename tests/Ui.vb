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
    Private LastInfo As ProcessStartInfo
    Private LastWindow As String

    Private Function FindRoot() As String
        Dim Dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(Dir, "stubs"))
            Dir = Path.GetDirectoryName(Dir.TrimEnd("/"c))
        Loop
        Return Dir
    End Function

    ''' <summary>Starts a part, ending the one a failed test left running first.</summary>
    Public Sub Start(ByVal Part As String, ByVal ParamArray Args() As String)
        If LastProgram IsNot Nothing AndAlso Not LastProgram.HasExited Then LastProgram.Kill()
        Dim Info As New ProcessStartInfo("mono")
        Info.Arguments = """" & Path.Combine(Root, "out", "bin", Part, Part & ".exe") & """"
        For Each Arg As String In Args
            Info.Arguments &= " """ & Arg & """"
        Next
        Info.UseShellExecute = False
        Info.EnvironmentVariables("MONO_IOMAP") = "all"
        Info.EnvironmentVariables("PATH") = Path.Combine(Root, "stubs") & ":" & Environment.GetEnvironmentVariable("PATH")
        Info.RedirectStandardError = True
        LastInfo = Info
        Launch()
    End Sub

    Private Sub Launch()
        Errors = New StringBuilder()
        LastProgram = Process.Start(LastInfo)
        AddHandler LastProgram.ErrorDataReceived, Sub(Sender, E) Errors.AppendLine(E.Data)
        LastProgram.BeginErrorReadLine()
    End Sub

    ''' <summary>Waits up to 20 s for the Nth visible window whose text is Text (starts with it, unless Exact).</summary>
    Public Function Find(ByVal Text As String, Optional ByVal Exact As Boolean = True, Optional ByVal Nth As Integer = 1) As String
        For Attempt As Integer = 1 To 40
            Dim Seen As Integer = 0
            ' One line a window: its id, a tab, and its name with line breaks made spaces.
            For Each Line As String In Shell("for w in $(xdotool search --onlyvisible --name ''); do printf '%s\t' $w; xdotool getwindowname $w | tr '\n' ' '; echo; done").Split(ControlChars.Lf)
                Dim Fields() As String = Line.Split({ControlChars.Tab}, 2)
                If Fields.Length < 2 Then Continue For
                Dim Name As String = Fields(1).Substring(0, Math.Max(0, Fields(1).Length - 1))
                If Name = Text OrElse (Not Exact AndAlso Name.StartsWith(Text)) Then
                    Seen += 1
                    If Seen = Nth Then Return Fields(0)
                End If
            Next
            Thread.Sleep(500)
            ' Now and then Mono cannot open the display right after another client closed it;
            ' a user would start the program again.
            If LastProgram IsNot Nothing AndAlso LastProgram.HasExited AndAlso Errors.ToString().Contains("Could not open display") Then Launch()
        Next
        Assert.True(False, "no window " & Text & If(LastProgram IsNot Nothing AndAlso LastProgram.HasExited, ", the program ended with " & LastProgram.ExitCode & ": " & Errors.ToString(), ""))
        Return ""
    End Function

    ''' <summary>Waits for the form whose title starts with Title; Keys and TypeText go to it.</summary>
    Public Sub Window(ByVal Title As String)
        LastWindow = Find(Title, False)
        Thread.Sleep(700)
    End Sub

    ''' <summary>Clicks the Nth visible control whose text is Text.</summary>
    Public Sub Press(ByVal Text As String, Optional ByVal Nth As Integer = 1)
        Xdotool("mousemove --window " & Find(Text, True, Nth) & " 8 8 click 1")
        Thread.Sleep(500)
    End Sub

    Public Sub Keys(ByVal ParamArray Names() As String)
        For Each Name As String In Names
            Xdotool("windowfocus " & LastWindow & " key " & Name)
            Thread.Sleep(300)
        Next
    End Sub

    Public Sub TypeText(ByVal Text As String)
        Xdotool("windowfocus " & LastWindow & " type --delay 50 """ & Text & """")
        Thread.Sleep(300)
    End Sub

    ''' <summary>Waits for the program last started to end and returns its exit code.</summary>
    Public Function ExitCode() As Integer
        If Not LastProgram.WaitForExit(20000) Then
            LastProgram.Kill()
            Assert.True(False, "the program did not end")
        End If
        Return LastProgram.ExitCode
    End Function

    ''' <summary>Whether the program last started ends within Milliseconds; it is ended if not.</summary>
    Public Function EndedWithin(ByVal Milliseconds As Integer) As Boolean
        If LastProgram.WaitForExit(Milliseconds) Then Return True
        LastProgram.Kill()
        Return False
    End Function

    Public Function Xdotool(ByVal Args As String) As String
        Return Shell("timeout 20 xdotool " & Args)
    End Function

    Public Function Shell(ByVal Command As String) As String
        Dim Info As New ProcessStartInfo("sh", "-c 'eval ""$UI_COMMAND""'")
        Info.EnvironmentVariables("UI_COMMAND") = Command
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

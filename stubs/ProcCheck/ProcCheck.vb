''' <summary>
''' Stand-in for the checker program that MLib.CheckMCB2 runs as "checker NAME /check" and
''' "checker NAME /kill". /check exits 0 when no process of exactly that name runs on this
''' machine and 1 when one does; /kill ends the processes of that name and exits 0.
''' </summary>
Module ProcCheck

    Function Main(ByVal Args() As String) As Integer
        If Args.Length < 2 Then Return 2
        Dim Found As Boolean = False
        For Each Running As Process In Process.GetProcesses()
            If ProcessName(Running) = Args(0) Then
                Found = True
                If Args(1) = "/kill" Then Running.Kill()
            End If
        Next
        If Args(1) = "/check" AndAlso Found Then Return 1
        Return 0
    End Function

    ''' <summary>The name the kernel keeps for the process (its file name, cut to 15 characters).</summary>
    Private Function ProcessName(ByVal Running As Process) As String
        Try
            Return IO.File.ReadAllText("/proc/" & Running.Id & "/comm").TrimEnd(ControlChars.Lf)
        Catch ex As IO.IOException
            Return ""
        End Try
    End Function

End Module

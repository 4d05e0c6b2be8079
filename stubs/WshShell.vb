''' <summary>
''' Stand-in for the Windows COM class WScript.Shell, with only Run. It splits the Windows command
''' line into the program and its arguments (double quotes group), turns backslashes in the
''' arguments into "/" (MONO_IOMAP does not reach a child process) and starts the program.
''' </summary>
<System.Runtime.InteropServices.ProgId("WScript.Shell")> _
Public Class WshShell

    ''' <summary>
    ''' The window style has no meaning here. When WaitOnReturn is True the program's exit code is
    ''' returned, otherwise 0 as soon as it has started.
    ''' </summary>
    Public Function Run(ByVal Command As String, Optional ByVal WindowStyle As Integer = 1, Optional ByVal WaitOnReturn As Boolean = False) As Integer
        Dim Words As New List(Of String)
        Dim Word As New System.Text.StringBuilder
        Dim InQuotes As Boolean = False
        Dim HasWord As Boolean = False
        For Each C As Char In Command & " "
            If C = """"c Then
                InQuotes = Not InQuotes
                HasWord = True
            ElseIf C = " "c AndAlso Not InQuotes Then
                If HasWord Then Words.Add(Word.ToString())
                Word.Clear()
                HasWord = False
            Else
                Word.Append(C)
                HasWord = True
            End If
        Next

        Dim Info As New System.Diagnostics.ProcessStartInfo(Words(0))
        For i As Integer = 1 To Words.Count - 1
            Info.Arguments &= " """ & FileSystemObject.LocalPath(Words(i)).Replace("""", "\""") & """"
        Next
        Info.UseShellExecute = False
        Using Program As System.Diagnostics.Process = System.Diagnostics.Process.Start(Info)
            If Not WaitOnReturn Then Return 0
            Program.WaitForExit()
            Return Program.ExitCode
        End Using
    End Function

End Class

''' <summary>
''' Stand-in for the Windows COM class Scripting.FileSystemObject, with only the members the parts
''' call. It works on this machine's paths and takes both "\" and "/" as separators, as the
''' Windows class does.
''' </summary>
<System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")> _
Public Class FileSystemObject

    Private Shared ReadOnly Separators() As Char = {"\"c, "/"c}

    Public Function GetParentFolderName(ByVal Path As String) As String
        Dim Trimmed As String = TrimSeparators(Path)
        Dim Last As Integer = Trimmed.LastIndexOfAny(Separators)
        If Last < 0 Then Return ""
        If Last = 0 Then Return Trimmed.Substring(0, 1)
        Return TrimSeparators(Trimmed.Substring(0, Last))
    End Function

    Public Function GetFileName(ByVal Path As String) As String
        Dim Trimmed As String = TrimSeparators(Path)
        Return Trimmed.Substring(Trimmed.LastIndexOfAny(Separators) + 1)
    End Function

    Public Function GetBaseName(ByVal Path As String) As String
        Dim Name As String = GetFileName(Path)
        Dim Dot As Integer = Name.LastIndexOf("."c)
        If Dot < 0 Then Return Name
        Return Name.Substring(0, Dot)
    End Function

    Public Function GetExtensionName(ByVal Path As String) As String
        Dim Name As String = GetFileName(Path)
        Dim Dot As Integer = Name.LastIndexOf("."c)
        If Dot < 0 Then Return ""
        Return Name.Substring(Dot + 1)
    End Function

    Public Function FileExists(ByVal FileSpec As String) As Boolean
        Return System.IO.File.Exists(LocalPath(FileSpec))
    End Function

    Public Function FolderExists(ByVal FolderSpec As String) As Boolean
        Return System.IO.Directory.Exists(LocalPath(FolderSpec))
    End Function

    Private Shared Function TrimSeparators(ByVal Path As String) As String
        If Path Is Nothing Then Return ""
        Dim Trimmed As String = Path.TrimEnd(Separators)
        If Trimmed = "" AndAlso Path <> "" Then Return Path.Substring(0, 1)
        Return Trimmed
    End Function

    ''' <summary>
    ''' Every backslash becomes "/", so a Windows drive path such as C:\a is looked up here as the
    ''' relative path C:/a, unlike the Windows class.
    ''' </summary>
    Friend Shared Function LocalPath(ByVal Path As String) As String
        If Path Is Nothing Then Return ""
        Return Path.Replace("\"c, "/"c)
    End Function

End Class

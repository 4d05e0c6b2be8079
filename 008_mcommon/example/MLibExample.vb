''' <summary>
''' Example caller of MLib: loads mcommon.dll from tools\vbs_common two folders above this exe, as
''' 002 and 004 do, and calls each public job on the input given, printing what each returns.
''' Arguments: settings INI with a [file_extensions] section, an input file, the checker program.
''' </summary>
Module MLibExample

    Sub Main(ByVal Args() As String)
        If Args.Length < 3 Then
            Console.WriteLine("usage: MLibExample settings.ini input-file checker")
            Exit Sub
        End If
        Dim Root As String = IO.Path.GetDirectoryName(IO.Path.GetDirectoryName(Application.StartupPath))
        Dim MLib As Object = Reflection.Assembly.LoadFrom(IO.Path.Combine(Root, "tools", "vbs_common", "mcommon.dll")).CreateInstance("mcommon.MLib")
        Dim Extension As String = IO.Path.GetExtension(Args(1)).TrimStart("."c)

        Console.WriteLine("Get_INI_String_2: " & MLib.Get_INI_String_2(Args(0), "valid_input_file_extensions", "file_extensions"))
        Console.WriteLine("AutoNaming: " & MLib.AutoNaming(Args(1), Extension, "OPT", False))
        Console.WriteLine("CheckFileExtensionSub1: " & MLib.CheckFileExtensionSub1(Args(1), "input", Args(0), "example"))
        Console.WriteLine("CheckFileExtension: " & MLib.CheckFileExtension(Args(0), {Args(1)}, {""}, {""}))
        Console.WriteLine("CheckMCB2: " & MLib.CheckMCB2(Args(2), "MLibExample"))
    End Sub

End Module

Imports System.IO
Imports Xunit

''' <summary>
''' The buttons that run host scripts through WScript.Shell and Wscript (stubs/), and 002's
''' automatic naming through mcommon.dll.
''' </summary>
Public Class HostScriptTests

    ''' <summary>A list program as the caller gives one: writes its lines to the file in its second argument.</summary>
    Private Shared Function ListProgram(ByVal Folder As String, ByVal ParamArray Lines() As String) As String
        Dim Program As String = Path.Combine(Folder, "list.sh")
        ' The script prints each given line, converts the text from UTF-8 to CP932 and redirects
        ' it into its second argument. The dialog therefore reads a Shift_JIS list, like the files
        ' WriteIni makes.
        File.WriteAllText(Program, "printf '%s\n' " & String.Join(" ", Lines) & " | iconv -f UTF-8 -t CP932 > ""$2""" & vbLf)
        Return Program
    End Function

    <Fact>
    Public Sub ImageVariable_import_fills_the_setting_names_and_OK_writes_the_chosen_one()
        Dim Folder As String = NewFolder()
        Dim Mvp As String = WriteIni(Folder, "doc.mvp", "")
        Dim Para As String = Path.Combine(Folder, "imgvar.para")
        Dim Inc As String = WriteIni(Folder, "imgvar.inc", "[DialogInfo]", "DialogTitle=イメージ", "[FileInfo]", "MVPFile=" & Mvp,
                                     "ParaFile=" & Para, "GetMVPImgVarProgPath=" & ListProgram(Folder, "設定A", "設定B"),
                                     "MVPImgVarListFilePath=" & Path.Combine(Folder, "list.txt"))

        ' The part gets the .inc file and a result path. The .inc points it at the MVP file, the
        ' para file to write, the list program and the list file that program fills.
        Start("DialogforQUANOLORMVPImageVariabl", Inc, Path.Combine(Folder, "imgvar.res"))
        Window("イメージ")
        Press("取込")
        Press("OK")
        Assert.Equal(0, ExitCode())
        ' The para file did not exist before. OK creates it with the first imported name,
        ' AllRecords=1 and empty record bounds.
        Assert.Equal({"[SettingInfo]", "SettingName=設定A", "[RecordInfo]", "AllRecords=1", "StartRecord=", "EndRecord="}, ReadIni(Para))
    End Sub

    <Fact>
    Public Sub B2XmlOut_import_offers_all_and_the_listed_sections()
        Dim Folder As String = NewFolder()
        Dim Ini As String = Path.Combine(Folder, "xml.ini")
        Dim B2 As String = WriteIni(Folder, "doc.b2", "")

        Start("DialogForB2XmlOut", Ini, B2, ListProgram(Folder, "第1章", "第2章"), Path.Combine(Folder, "list.txt"))
        Window("GetB2Section")
        Press("取込")
        Press("全て")
        ' The list offers 全て followed by 第1章 and 第2章, so two Down presses from 全て land on 第2章.
        Keys("Down", "Down")
        Press("OK")
        Assert.Equal(0, ExitCode())
        ' Index 1 is the second line of the file, the one holding the chosen section.
        Assert.Equal("Section=第2章", ReadIni(Ini)(1))

        ' A list program that finds no section leaves an empty list file: only 全て is offered.
        File.Delete(Ini)
        Dim EmptyList As String = Path.Combine(Folder, "empty.sh")
        ' This script only truncates the file named by its second argument to zero length, as a
        ' list program that found no section would.
        File.WriteAllText(EmptyList, ": > ""$2""" & vbLf)
        Start("DialogForB2XmlOut", Ini, B2, EmptyList, Path.Combine(Folder, "list.txt"))
        Window("GetB2Section")
        Press("取込")
        Press("OK")
        Assert.Equal(0, ExitCode())
        Assert.Equal("Section=全て", ReadIni(Ini)(1))
    End Sub

    <Fact>
    Public Sub QUANOLORMVP_auto_naming_and_setup_create_the_files_OK_accepts()
        Dim Folder As String = NewFolder()
        Dim Job As String = WriteIni(Folder, "job.mvp", "")
        ' job_1.mvs is already taken, so the setup name must move on to job_2.mvs. No .idp file
        ' exists, so the imposition name can be job_1.idp.
        WriteIni(Folder, "job_1.mvs", "")
        Dim Ini As String = Path.Combine(Folder, "print.ini")

        Start("DialogforQUANOLORMVP", Ini, "MVP出力", Job)
        Window("MVP出力")
        ' Two buttons share the text 自動命名. Nth picks the first and then the second visible one, in
        ' the order xdotool lists them.
        Press("自動命名", 1)
        Press("自動命名", 2)
        Press("設定")
        Press("OK")
        Assert.Equal(0, ExitCode())
        Assert.True(File.Exists(Path.Combine(Folder, "job_2.mvs")))
        Assert.True(File.Exists(Path.Combine(Folder, "job_1.idp")))
        ' The expected paths join folder and file name with a backslash even on this machine. Only
        ' the first three lines are compared.
        Assert.Equal({"[FileInfo]", "PrinterSetUpFile=" & Folder & "\job_2.mvs", "ImpositionFile=" & Folder & "\job_1.idp"}, ReadIni(Ini).Take(3))
    End Sub

End Class

Imports System.IO
Imports Xunit

''' <summary>The settings dialogs that read an INI file, show it and rewrite it on OK.</summary>
Public Class SettingsDialogTests

    <Fact>
    Public Sub MVPToJPEG_OK_and_Enter_write_the_shown_values()
        Dim Folder As String = NewFolder()
        ' The file lacks [RecordInfo] and several [ImageInfo] keys, and StartPage has spaces
        ' around its "=".
        Dim Ini As String = WriteIni(Folder, "jpeg.ini", "[PageInfo]", "StartPage = 2", "EndPage=5", "[ImageInfo]", "Zoom=150", "Reso=300")

        Start("DialogForMVPToJPEG", Ini, "JPEG出力")
        Window("JPEG出力")
        Press("OK")
        Assert.Equal(0, ExitCode())
        ' OK writes every key the dialog knows, in its own fixed order, with empty values for keys
        ' it did not read. Zoom and Reso keep their values among the added keys.
        Assert.Equal({"[PageInfo]", "StartPage=2", "EndPage=5", "[RecordInfo]", "StartRecord=", "EndRecord=",
                      "[ImageInfo]", "Top=", "Left=", "Bottom=", "Right=", "Zoom=150", "CompRate=", "Reso=300"}, ReadIni(Ini))

        ' A file holding only StartPage, submitted with Return, must still give StartPage=3 as the
        ' line after [PageInfo].
        WriteIni(Folder, "jpeg.ini", "[PageInfo]", "StartPage = 3")
        Start("DialogForMVPToJPEG", Ini, "JPEG出力")
        Window("JPEG出力")
        Keys("Return")
        Assert.Equal(0, ExitCode())
        Assert.Equal("StartPage=3", ReadIni(Ini)(1))
    End Sub

    <Fact>
    Public Sub HotFolder_OK_writes_back_what_it_read()
        Dim Folder As String = NewFolder()
        ' The input has a leading comment, a spaced OutFolder and an unrelated [Other] section.
        Dim Ini As String = WriteIni(Folder, "hot.ini", "; comment", "[FolderInfo]", "InFolder=C:\入力", "OutFolder = C:\出力",
                                     "[AplInfo]", "AutoStart=on", "AplFile=C:\apl.exe", "AutoStop=on", "[Other]", "Key=x")

        Start("HotFolderAplDialog", Ini)
        Window("ホットフォルダ")
        Press("OK")
        Assert.Equal(0, ExitCode())
        ' OK writes only [FolderInfo] and [AplInfo]. The comment and [Other] are gone, and
        ' OutFolder loses its spaces.
        Assert.Equal({"[FolderInfo]", "InFolder=C:\入力", "OutFolder=C:\出力",
                      "[AplInfo]", "AutoStart=on", "AplFile=C:\apl.exe", "AutoStop=on"}, ReadIni(Ini))

        ' Saved is the file as OK left it, so the Escape run below must leave every line
        ' unchanged.
        Dim Saved = ReadIni(Ini)
        Start("HotFolderAplDialog", Ini)
        Window("ホットフォルダ")
        Keys("Escape")
        ' Escape cancels, which gives exit code 1.
        Assert.Equal(1, ExitCode())
        Assert.Equal(Saved, ReadIni(Ini))
    End Sub

    <Fact>
    Public Sub B2Box_OK_writes_back_what_it_read()
        Dim Folder As String = NewFolder()
        Dim Ini As String = WriteIni(Folder, "box.ini", "[BoxInfo]", "Use_name=on", "Box_name=箱A", "Box_number=3", "[PageInfo]", "Page_number=2")

        Start("DialogForB2Box", Ini)
        Window("SelectB2Box")
        Press("OK")
        Assert.Equal(0, ExitCode())
        ' Both the name and number of the box and the page number come back as read.
        Assert.Equal({"[BoxInfo]", "Use_name=on", "Box_name=箱A", "Box_number=3", "[PageInfo]", "Page_number=2"}, ReadIni(Ini))

        Start("DialogForB2Box", Ini)
        Window("SelectB2Box")
        Press("キャンセル")
        ' Cancel exits with 1; the file is not compared after it.
        Assert.Equal(1, ExitCode())
    End Sub

    <Fact>
    Public Sub StructTextImport_OK_writes_back_what_it_read()
        Dim Folder As String = NewFolder()
        Dim Ini As String = WriteIni(Folder, "text.ini", "[TextInfo]", "Body=on", "Box=off", "Table=on")

        Start("SetUpStructTextImport", Ini)
        Window("B2StructText")
        Press("OK")
        Assert.Equal(0, ExitCode())
        ' Both on and off flags survive the round trip in the order read.
        Assert.Equal({"[TextInfo]", "Body=on", "Box=off", "Table=on"}, ReadIni(Ini))

        Start("SetUpStructTextImport", Ini)
        Window("B2StructText")
        Press("キャンセル")
        Assert.Equal(1, ExitCode())
    End Sub

    <Fact>
    Public Sub QUANOLORMVP_OK_writes_the_settings_and_cancel_exits_1()
        Dim Folder As String = NewFolder()
        Dim Job As String = WriteIni(Folder, "job.mvp", "")
        ' The setup file exists and is named as PrinterSetUpFile in print.ini, so the dialog
        ' starts with it set.
        Dim Setup As String = WriteIni(Folder, "job.mvs", "[面付け]", "bImps=0")
        Dim Ini As String = WriteIni(Folder, "print.ini", "[FileInfo]", "PrinterSetUpFile=" & Setup, "[OutputInfo]", "OutputType=print",
                                     "[RecordInfo]", "AllRecords=0", "StartRecord=3", "EndRecord=9")

        Start("DialogforQUANOLORMVP", Ini, "MVP出力", Job)
        Window("MVP出力")
        Press("キャンセル")
        ' Cancel runs first; the OK run below then starts from the same print.ini.
        Assert.Equal(1, ExitCode())

        Start("DialogforQUANOLORMVP", Ini, "MVP出力", Job)
        Window("MVP出力")
        Press("OK")
        Assert.Equal(0, ExitCode())
        ' OK adds an empty ImpositionFile and a [FolderInfo] section with the job file's folder.
        ' It keeps the output type and the record values.
        Assert.Equal({"[FileInfo]", "PrinterSetUpFile=" & Setup, "ImpositionFile=", "[OutputInfo]", "OutputType=print",
                      "[FolderInfo]", "OutputFolder=" & Folder, "[RecordInfo]", "AllRecords=0", "StartRecord=3", "EndRecord=9"}, ReadIni(Ini))
    End Sub

    <Fact>
    Public Sub ImageVariable_OK_writes_the_para_file_and_cancel_exits_1()
        Dim Folder As String = NewFolder()
        ' The para file already holds a setting name and AllRecords=1. No list program is named,
        ' because nothing is imported here.
        Dim Para As String = WriteIni(Folder, "imgvar.para", "[SettingInfo]", "SettingName=設定1", "[RecordInfo]", "AllRecords=1")
        Dim Inc As String = WriteIni(Folder, "imgvar.inc", "[DialogInfo]", "DialogTitle=イメージ", "[FileInfo]", "ParaFile=" & Para)

        Start("DialogforQUANOLORMVPImageVariabl", Inc, Path.Combine(Folder, "imgvar.res"))
        Window("イメージ")
        Press("キャンセル")
        Assert.Equal(1, ExitCode())

        Start("DialogforQUANOLORMVPImageVariabl", Inc, Path.Combine(Folder, "imgvar.res"))
        Window("イメージ")
        Press("OK")
        Assert.Equal(0, ExitCode())
        ' OK keeps the setting and adds an empty StartRecord and EndRecord.
        Assert.Equal({"[SettingInfo]", "SettingName=設定1", "[RecordInfo]", "AllRecords=1", "StartRecord=", "EndRecord="}, ReadIni(Para))
    End Sub

    <Fact>
    Public Sub B2XmlOut_OK_writes_the_settings_and_cancel_exits_1()
        Dim Folder As String = NewFolder()
        Dim Ini As String = WriteIni(Folder, "xml.ini", "[SectionInfo]", "Section=第1章", "[DTDInfo]", "check=on", "Path=/tmp/a.dtd")
        ' The .b2 file, list program and list file are only paths and none of them is created.
        ' Neither run presses 取込.
        Dim Args() As String = {Ini, Path.Combine(Folder, "doc.b2"), Path.Combine(Folder, "list.sh"), Path.Combine(Folder, "list.txt")}

        Start("DialogForB2XmlOut", Args)
        Window("GetB2Section")
        Press("キャンセル")
        Assert.Equal(1, ExitCode())

        Start("DialogForB2XmlOut", Args)
        Window("GetB2Section")
        Press("OK")
        Assert.Equal(0, ExitCode())
        ' OK writes all six sections in a fixed order. Tables and filter that were not read get
        ' check=off and an empty Path, and the code is ANSI.
        Assert.Equal({"[SectionInfo]", "Section=第1章", "[TableInfo1]", "check=off", "Path=", "[TableInfo2]", "check=off", "Path=",
                      "[DTDInfo]", "check=on", "Path=/tmp/a.dtd", "[FilterInfo]", "check=off", "Path=", "[CodeInfo]", "Code=ANSI"}, ReadIni(Ini))
    End Sub

    <Fact>
    Public Sub Missing_argument_is_reported_and_nothing_runs()
        ' Without the INI argument the part shows a message named after itself. Return dismisses
        ' it, and the part exits with 1.
        Start("HotFolderAplDialog")
        Window("HotFolderAplDialog")
        Keys("Return")
        Assert.Equal(1, ExitCode())
    End Sub

End Class

Imports Xunit

''' <summary>The settings dialogs that read an INI file, show it and rewrite it on OK.</summary>
Public Class SettingsDialogTests

    <Fact>
    Public Sub MVPToJPEG_OK_and_Enter_write_the_shown_values()
        Dim Folder As String = NewFolder()
        Dim Ini As String = WriteIni(Folder, "jpeg.ini", "[PageInfo]", "StartPage = 2", "EndPage=5", "[ImageInfo]", "Zoom=150", "Reso=300")

        Dim Program = Start("DialogForMVPToJPEG", Ini, "JPEG出力")
        Window("JPEG出力")
        Press("OK")
        Assert.Equal(0, ExitCode(Program))
        Assert.Equal({"[PageInfo]", "StartPage=2", "EndPage=5", "[RecordInfo]", "StartRecord=", "EndRecord=",
                      "[ImageInfo]", "Top=", "Left=", "Bottom=", "Right=", "Zoom=150", "CompRate=", "Reso=300"}, ReadIni(Ini))

        WriteIni(Folder, "jpeg.ini", "[PageInfo]", "StartPage = 3")
        Program = Start("DialogForMVPToJPEG", Ini, "JPEG出力")
        Window("JPEG出力")
        Keys("Return")
        Assert.Equal(0, ExitCode(Program))
        Assert.Equal("StartPage=3", ReadIni(Ini)(1))
    End Sub

    <Fact>
    Public Sub HotFolder_OK_writes_back_what_it_read()
        Dim Folder As String = NewFolder()
        Dim Ini As String = WriteIni(Folder, "hot.ini", "; comment", "[FolderInfo]", "InFolder=C:\入力", "OutFolder = C:\出力",
                                     "[AplInfo]", "AutoStart=on", "AplFile=C:\apl.exe", "AutoStop=on", "[Other]", "Key=x")

        Dim Program = Start("HotFolderAplDialog", Ini)
        Window("ホットフォルダ")
        Press("OK")
        Assert.Equal(0, ExitCode(Program))
        Assert.Equal({"[FolderInfo]", "InFolder=C:\入力", "OutFolder=C:\出力",
                      "[AplInfo]", "AutoStart=on", "AplFile=C:\apl.exe", "AutoStop=on"}, ReadIni(Ini))
    End Sub

    <Fact>
    Public Sub B2Box_OK_writes_back_what_it_read()
        Dim Folder As String = NewFolder()
        Dim Ini As String = WriteIni(Folder, "box.ini", "[BoxInfo]", "Use_name=on", "Box_name=箱A", "Box_number=3", "[PageInfo]", "Page_number=2")

        Dim Program = Start("DialogForB2Box", Ini)
        Window("SelectB2Box")
        Press("OK")
        Assert.Equal(0, ExitCode(Program))
        Assert.Equal({"[BoxInfo]", "Use_name=on", "Box_name=箱A", "Box_number=3", "[PageInfo]", "Page_number=2"}, ReadIni(Ini))
    End Sub

    <Fact>
    Public Sub StructTextImport_OK_writes_back_what_it_read()
        Dim Folder As String = NewFolder()
        Dim Ini As String = WriteIni(Folder, "text.ini", "[TextInfo]", "Body=on", "Box=off", "Table=on")

        Dim Program = Start("SetUpStructTextImport", Ini)
        Window("B2StructText")
        Press("OK")
        Assert.Equal(0, ExitCode(Program))
        Assert.Equal({"[TextInfo]", "Body=on", "Box=off", "Table=on"}, ReadIni(Ini))
    End Sub

    <Fact>
    Public Sub Missing_argument_is_reported_and_nothing_runs()
        Dim Program = Start("HotFolderAplDialog")
        Window("HotFolderAplDialog")
        Keys("Return")
        Assert.Equal(1, ExitCode(Program))
    End Sub

End Class

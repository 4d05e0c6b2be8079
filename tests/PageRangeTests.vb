Imports System.IO
Imports Xunit

''' <summary>006 PageRange: all pages or a range, written as "PageRange" and the range.</summary>
Public Class PageRangeTests

    <Fact>
    Public Sub OK_and_Enter_write_all_pages_or_the_range()
        Dim Folder As String = NewFolder()
        ' The file starts with the range 1-3. Choosing all pages must replace it with ALL.
        Dim RangeFile As String = WriteIni(Folder, "range.txt", "PageRange", "1-3")

        Start("PageRange", RangeFile)
        Window("ページ範囲")
        Press("すべてのページ")
        Press("OK")
        ExitCode()
        Assert.Equal({"PageRange", "ALL"}, ReadIni(RangeFile))

        ' A file that does not exist yet is created with both lines.
        Dim NewFile As String = Path.Combine(Folder, "new.txt")
        Start("PageRange", NewFile)
        Window("ページ範囲")
        Press("ページ範囲指定")
        ' Tab moves the focus on to the range box, so TypeText reaches it. Return then acts as OK.
        Keys("Tab")
        TypeText("2,5-7")
        Keys("Return")
        ExitCode()
        Assert.Equal({"PageRange", "2,5-7"}, ReadIni(NewFile))
    End Sub

    <Fact>
    Public Sub An_empty_range_is_written_as_ALL()
        Dim RangeFile As String = WriteIni(NewFolder(), "range.txt", "PageRange", "4")

        Start("PageRange", RangeFile)
        Window("ページ範囲")
        Press("ページ範囲指定")
        ' With the range 4, a single BackSpace leaves the box empty.
        Keys("Tab", "BackSpace")
        Keys("Return")
        ExitCode()
        Assert.Equal({"PageRange", "ALL"}, ReadIni(RangeFile))
    End Sub

    <Fact>
    Public Sub Escape_and_Cancel_write_nothing()
        Dim RangeFile As String = WriteIni(NewFolder(), "range.txt", "PageRange", "1-3")

        Start("PageRange", RangeFile)
        Window("ページ範囲")
        Press("すべてのページ")
        Keys("Escape")
        ' Escape and Cancel both end the part. The file, checked once after both runs, must still
        ' hold 1-3.
        ExitCode()

        Start("PageRange", RangeFile)
        Window("ページ範囲")
        Press("すべてのページ")
        Press("Cancel")
        ExitCode()
        Assert.Equal({"PageRange", "1-3"}, ReadIni(RangeFile))
    End Sub

    <Fact>
    Public Sub A_file_without_the_PageRange_line_is_refused()
        Dim RangeFile As String = WriteIni(NewFolder(), "range.txt", "ALL")

        Start("PageRange", RangeFile)
        ' The window awaited is a message named after the program, not the ページ範囲 form. Return
        ' dismisses it and the file stays as it was.
        Window("PageRange")
        Keys("Return")
        ExitCode()
        Assert.Equal({"ALL"}, ReadIni(RangeFile))
    End Sub

End Class

Imports Xunit

''' <summary>
''' 013 and 015 list this machine's printers through GetObject("winmgmts:") (stubs/); .ci/run adds
''' the queues TestPrinter and 事務所プリンタ.
''' </summary>
Public Class PrinterTests

    <Fact>
    Public Sub PrinterAndPageRange_OK_writes_the_saved_printer_and_the_range()
        Dim Folder As String = NewFolder()
        ' 事務所プリンタ is one of the queues the setup adds, so the saved printer is accepted and OK
        ' writes the same four lines back.
        Dim PrinterFile As String = WriteIni(Folder, "printer.txt", "PrinterName", "事務所プリンタ", "PageRange", "2-3")

        Start("PrinterAndPageRange", PrinterFile)
        Window("プリンタ設定")
        Press("OK")
        Assert.Equal(0, ExitCode())
        Assert.Equal({"PrinterName", "事務所プリンタ", "PageRange", "2-3"}, ReadIni(PrinterFile))

        ' WriteIni overwrites printer.txt in place, so PrinterFile now holds TestPrinter and ALL.
        ' Return acts as OK.
        WriteIni(Folder, "printer.txt", "PrinterName", "TestPrinter", "PageRange", "ALL")
        Start("PrinterAndPageRange", PrinterFile)
        Window("プリンタ設定")
        Keys("Return")
        ExitCode()
        Assert.Equal({"PrinterName", "TestPrinter", "PageRange", "ALL"}, ReadIni(PrinterFile))
    End Sub

    <Fact>
    Public Sub PrinterAndPageRange_refuses_a_name_that_is_no_printer()
        ' NoSuchPrinter is not among the printers listed through the WMI stub.
        Dim PrinterFile As String = WriteIni(NewFolder(), "printer.txt", "PrinterName", "NoSuchPrinter", "PageRange", "ALL")

        Start("PrinterAndPageRange", PrinterFile)
        Window("プリンタ設定")
        Press("OK")
        ' Find waits for the message named after the program that refuses the printer. The dialog
        ' stays open, and EndedWithin kills it after a second.
        Find("PrinterAndPageRange")
        Assert.False(EndedWithin(1000))
        Assert.Equal({"PrinterName", "NoSuchPrinter", "PageRange", "ALL"}, ReadIni(PrinterFile))
    End Sub

    <Fact>
    Public Sub MVPToPDF_OK_writes_the_saved_printer_and_records()
        ' "StartRecord = 1" has spaces around the equals sign; the rewritten file must have
        ' StartRecord=1 without them.
        Dim Ini As String = WriteIni(NewFolder(), "pdf.ini", "[PrinterInfo]", "PrinterName=事務所プリンタ",
                                     "[RecordInfo]", "StartRecord = 1", "EndRecord=20", "UnitRecord=5")

        Start("DialogForMVPToPDF", Ini, "PDF出力")
        Window("PDF出力")
        Press("OK")
        Assert.Equal(0, ExitCode())
        Assert.Equal({"[PrinterInfo]", "PrinterName=事務所プリンタ", "[RecordInfo]", "StartRecord=1", "EndRecord=20", "UnitRecord=5"}, ReadIni(Ini))
    End Sub

    <Fact>
    Public Sub MVPToPDF_refuses_a_name_that_is_no_printer()
        ' Only the printer section is given. Because the refusal keeps the dialog open, the file
        ' must keep exactly its two lines.
        Dim Ini As String = WriteIni(NewFolder(), "pdf.ini", "[PrinterInfo]", "PrinterName=NoSuchPrinter")

        Start("DialogForMVPToPDF", Ini, "PDF出力")
        Window("PDF出力")
        Keys("Return")
        Find("DialogForMVPToPDF")
        Assert.False(EndedWithin(1000))
        Assert.Equal({"[PrinterInfo]", "PrinterName=NoSuchPrinter"}, ReadIni(Ini))
    End Sub

End Class

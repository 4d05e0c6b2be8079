Namespace Global

    ''' <summary>
    ''' Stand-in for GetObject("winmgmts:"), which Mono cannot bind. A public module in the global
    ''' namespace is bound ahead of Microsoft.VisualBasic's GetObject in the parts that reference
    ''' this assembly; any other path goes on to the run-time's GetObject.
    ''' </summary>
    Public Module WmiGetObject

        Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
            If PathName = "winmgmts:" Then Return New Stubs.WmiService()
            Return Microsoft.VisualBasic.Interaction.GetObject(PathName, [Class])
        End Function

    End Module

End Namespace

''' <summary>The WMI service, with only ExecQuery over Win32_Printer.</summary>
Public Class WmiService

    ''' <summary>Lists this machine's printers (the CUPS queues under Mono) as Win32_Printer items.</summary>
    Public Function ExecQuery(ByVal Query As String) As List(Of Win32_Printer)
        If InStr(Query, "Win32_Printer", CompareMethod.Text) = 0 Then Throw New NotSupportedException(Query)
        Dim Printers As New List(Of Win32_Printer)
        For Each Name As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            Printers.Add(New Win32_Printer(Name))
        Next
        Return Printers
    End Function

End Class

Public Class Win32_Printer

    Public ReadOnly Property Name As String

    Public Sub New(ByVal Name As String)
        Me.Name = Name
    End Sub

End Class

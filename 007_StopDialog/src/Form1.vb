' Shows a dialog whose title and message come from command-line arguments and a text file, and
' reports a stop request by writing a file. Load fills the label and then sets G_Stop, and any
' close, Escape included, writes the stop file only once that flag is set.
Imports System.Text
Imports System.IO

Public Class Form1
    Dim G_MessageFilePath As String
    Dim G_StopFilePath As String
    Dim G_Stop As Boolean = False

    '
    'Form Loaded
    '
    'arg 1: dialog title
    'arg 2: message file path
    'arg 3: stop file path
    '
    Private Sub Form1Loaded(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim Args() As String
        Args = Environment.GetCommandLineArgs

        ' Args(0) is the program path, so three user arguments give UBound 3; with only two,
        ' UBound is 2 and the dialog exits.
        If UBound(Args, 1) < 3 Then
            MsgBox("●●●エラー●●●引数が足りません。")
            Application.Exit()
        Else
            Me.Text = Args(1)
            G_MessageFilePath = Args(2)
            G_StopFilePath = Args(3)

            GetMessageFromFile()
            ' Set only after setup, so the early exit above never creates a stop file.
            G_Stop = True
            Me.KeyPreview = True
        End If
    End Sub

    '
    'Get Message From File
    '
    Private Sub GetMessageFromFile()

        ' A missing message file leaves the label empty instead of failing.
        If My.Computer.FileSystem.FileExists(G_MessageFilePath) = False Then
            Me.LblMessage.Text = ""
            Exit Sub
        End If

        Dim sr As New StreamReader(G_MessageFilePath, Encoding.GetEncoding(932))
        Me.LblMessage.Text = sr.ReadToEnd()
        sr.Close()
    End Sub

    '
    'form key up
    '
    Private Sub Form1KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        If e.KeyCode = Keys.Escape Then
            ' Application.Exit still raises FormClosing, so Escape also writes the stop file.
            Application.Exit()
        End If
    End Sub

    '
    'Form Closing
    '
    Private Sub Form1Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If G_Stop = True Then
            Call CreateStopFile()
        End If
    End Sub

    '
    'Create Stop File
    '
    Private Sub CreateStopFile()
        ' False overwrites any existing stop file, in the same code page 932 used for reading.
        Dim sw As New StreamWriter(G_StopFilePath, False, Encoding.GetEncoding(932))
        sw.WriteLine("Stop")
        sw.Close()
    End Sub
End Class

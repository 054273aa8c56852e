' Stands in for the phone's messaging program, Tmail.exe. Where the phone opens a new message,
' this appends the -service, -to and -body it is given to Tmail.txt in the current folder,
' one message a line, the three values separated by tabs.
Module Tmail

    Sub Main(ByVal args As String())
        Dim service As String = "", recipient As String = "", body As String = ""
        For i As Integer = 0 To args.Length - 2
            Select Case args(i)
                Case "-service" : service = args(i + 1)
                Case "-to" : recipient = args(i + 1)
                Case "-body" : body = args(i + 1)
            End Select
        Next
        IO.File.AppendAllText("Tmail.txt", service + vbTab + recipient + vbTab + body + Environment.NewLine)
    End Sub

End Module

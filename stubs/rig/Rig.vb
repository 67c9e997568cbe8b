' Stand-in for the transceiver (the rig): a console program on the rig line's far end
' (stubs/serial-lines). It keeps a frequency, a mode and the auto-information flag, and answers
' the CAT commands that formMain sends in the forms that formMain reads back. Anything else is
' ignored.
' Usage: mono rig.exe [far end, default /tmp/zrig-rig]
Imports System.IO.Ports

Module Rig

    Private port As SerialPort
    Private freq As String = "07074000"
    Private mode As String = "2"
    Private ai As String = "0"

    Sub Main(args As String())
        port = New SerialPort(If(args.Length > 0, args(0), "/tmp/zrig-rig"), 4800, Parity.None, 8, StopBits.Two)
        port.Open()

        Dim buf As String = ""
        While True
            Dim ch As Char = Chr(port.ReadChar())
            If ch = ";"c Then
                Call Command(buf)
                buf = ""
            Else
                buf += ch
            End If
        End While
    End Sub

    Private Sub Command(cmd As String)
        If cmd = "FA" Then
            Call Send("FA" & freq)
        ElseIf cmd.StartsWith("FA") AndAlso cmd.Length = 10 Then
            Call SetFreq(cmd.Substring(2))
        ElseIf cmd = "MD0" Then
            Call Send("MD0" & mode)
        ElseIf cmd.StartsWith("MD0") AndAlso cmd.Length = 4 Then
            mode = cmd.Substring(3)
            If ai = "1" Then Call Send("MD0" & mode)
        ElseIf cmd = "AI" Then
            Call Send("AI" & ai)
        ElseIf cmd = "AI0" OrElse cmd = "AI1" Then
            ai = cmd.Substring(2)
        ElseIf cmd = "ID" Then
            Call Send("ID0362")
        ElseIf cmd = "IF" Then
            ' Memory channel, frequency at 5, RIT sign and offset at 13, two flags, mode at 20,
            ' then five more fillers.
            Call Send("IF001" & freq & "+0000" & "00" & mode & "0" & "0000")
        ElseIf cmd.StartsWith("BS") AndAlso cmd.Length = 4 Then
            ' The lower edge of each band that formMain's SetBAND selects.
            Select Case cmd.Substring(2)
                Case "00"
                    Call SetFreq("01800000")
                Case "01"
                    Call SetFreq("03500000")
                Case "03"
                    Call SetFreq("07000000")
                Case "04"
                    Call SetFreq("10100000")
                Case "05"
                    Call SetFreq("14000000")
                Case "06"
                    Call SetFreq("18068000")
                Case "07"
                    Call SetFreq("21000000")
                Case "08"
                    Call SetFreq("24890000")
                Case "09"
                    Call SetFreq("28000000")
                Case "10"
                    Call SetFreq("50000000")
            End Select
        End If
    End Sub

    Private Sub SetFreq(f As String)
        freq = f
        If ai = "1" Then Call Send("FA" & freq)
    End Sub

    Private Sub Send(reply As String)
        port.Write(reply & ";")
    End Sub

End Module

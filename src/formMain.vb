' Relays semicolon-terminated text commands between two serial ports, one facing a PC program and
' one facing a rig, rewriting some commands on the way and showing frequency, mode, RIT and ID on
' the form. Bytes from the PC port arrive in the DataReceived handler, which collects them up to
' each ';' and forwards or rewrites the command to the rig port. Bytes from the rig port are read
' by a background worker loop that runs while that port is open, and each complete reply goes
' through ReportProgress so the UI-thread handler can update the display and answer the PC. Every
' sent and received command is appended to zRig.err, but only when that file already exists. A
' list box keeps frequency/mode memos that can be sent back to the rig.
Imports System.IO.Ports

Public Class formMain

    Private Sub main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Width = 300

        ' Checking these buttons raises ChangeComSpeed and ChangeStopBits when their state
        ' changes, which copies 4800 baud and two stop bits onto the rig port.
        RS4800.Checked = True
        Stop2.Checked = True

        Call GetRigComList()
        Call GetPCComList()
    End Sub

    Public Sub GetRigComList()
        Dim ComPort As String

        RigComList.Items.Clear()

        For Each ComPort In My.Computer.Ports.SerialPortNames()
            RigComList.Items.Add(ComPort)
        Next
    End Sub

    Public Sub GetPCComList()
        Dim ComPort As String

        PCComList.Items.Clear()

        For Each ComPort In My.Computer.Ports.SerialPortNames()
            PCComList.Items.Add(ComPort)
        Next
    End Sub

    ''' <summary>
    ''' The handler also runs for the button being unchecked, so the rate may be written more than
    ''' once per click. Closing the port ends RunRig's loop, and refilling the list makes the user
    ''' pick the port again under the new rate.
    ''' </summary>
    Private Sub ChangeComSpeed(sender As Object, e As EventArgs) Handles RS9600.CheckedChanged, RS4800.CheckedChanged, RS38400.CheckedChanged, RS19200.CheckedChanged
        If COMRig.IsOpen() Then COMRig.Close()
        ' The button caption must be a plain integer such as "9600".
        COMRig.BaudRate = Integer.Parse(CType(sender, RadioButton).Text)
        Call GetRigComList()
    End Sub

    Private Sub ChangeStopBits(sender As Object, e As EventArgs) Handles Stop1.CheckedChanged, Stop1R5.CheckedChanged, Stop2.CheckedChanged
        If COMRig.IsOpen() Then COMRig.Close()
        ' Captions are matched exactly, so a caption outside these three leaves the stop bits as
        ' they were.
        Select Case CType(sender, RadioButton).Text
            Case "1 bit"
                COMRig.StopBits = Ports.StopBits.One

            Case "1.5 bit"
                COMRig.StopBits = Ports.StopBits.OnePointFive

            Case "2 bit"
                COMRig.StopBits = Ports.StopBits.Two
        End Select
        Call GetRigComList()
    End Sub

    Private Sub RigComList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RigComList.SelectedIndexChanged
        ' Closing first also makes a running RunRig loop end.
        If COMRig.IsOpen() Then COMRig.Close()

        If RigComList.SelectedIndex = -1 Then Exit Sub
        COMRig.PortName = RigComList.SelectedItem.ToString

        Try
            COMRig.Open()
        Catch ex As Exception
            ' A port that failed to open gets the list refilled from the ports present now, and no
            ' worker is started.
            Call GetRigComList()
            Exit Sub
        End Try

        ' Drops bytes that arrived before the port was chosen, so the worker starts at a fresh
        ' reply.
        COMRig.DiscardInBuffer()
        ' A worker still running from the last port goes on reading this one.
        If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
    End Sub


    Private Sub PCComList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PCComList.SelectedIndexChanged
        ' The PC port has no worker; its input is handled by RcvdFmPC on the DataReceived event.
        If COMPC.IsOpen() Then COMPC.Close()

        If PCComList.SelectedIndex = -1 Then Exit Sub
        COMPC.PortName = PCComList.SelectedItem.ToString

        Try
            COMPC.Open()
        Catch ex As Exception
            Call GetPCComList()
            Exit Sub
        End Try

        COMPC.DiscardInBuffer()
    End Sub

    Private Sub RcvdFmPC(sender As Object, e As IO.Ports.SerialDataReceivedEventArgs) Handles COMPC.DataReceived
        Dim ch As Char
        ' Static, so a command split across two DataReceived events is joined; it is cleared only
        ' after a ';'.
        Static buf As String = ""

        While COMPC.BytesToRead > 0
            ' ReadChar gives the next character as an Integer, converted back to a Char here.
            ch = Chr(COMPC.ReadChar)

            If ch = ";" Then
                Call TweetPC("R " & buf & ";")

                ' Empty or one-character commands are logged and dropped; Continue While skips the
                ' reset at the bottom, so the buffer is cleared here.
                If buf.Length < 2 Then
                    buf = ""
                    Continue While
                End If

                ' Bare two-letter queries go to the rig unchanged, except MD, which becomes
                ' "MD0;".
                Select Case buf
                    Case "AI"
                        Call SendRig("AI;")

                    Case "FA"
                        Call SendRig("FA;")

                    Case "ID"
                        Call SendRig("ID;")

                    Case "IF"
                        Call SendRig("IF;")

                    Case "MD"
                        Call SendRig("MD0;")

                    Case "RC"
                        Call SendRig("RC;")

                    Case Else
                        ' Thirty spaces keep every fixed Substring below within the string.
                        buf += "                              "

                        Select Case buf.Substring(0, 2)
                            ' BS, FR and NA are matched so nothing is sent for them.
                            Case "BS"
                            Case "FR"
                            Case "NA"
                            Case "AI"
                                If buf.Substring(2, 1) = "0" Then
                                    Call SendRig("AI0;")
                                Else
                                    Call SendRig("AI1;")
                                End If
                            Case "FA"
                                ' The PC sends three more digits than the rig takes:
                                ' "FA00014074000" gives Substring(5, 8) = "14074000".
                                Call SetFREQ(buf.Substring(5, 8))

                            Case "MD"
                                ' The mode character is widened with a 0, e.g. "MD2" becomes
                                ' "MD02;".
                                Call SendRig("MD0" & buf.Substring(2, 1) & ";")

                            Case Else
                                Call TweetNewCmd("PC " & buf & ";")
                        End Select
                End Select

                buf = ""
            Else
                buf += ch
            End If
        End While

    End Sub

    ''' <summary>
    ''' Polls BytesToRead and ends when the rig port is closed elsewhere, which leads to RigClosed.
    ''' buf is local, so a partial reply is lost when the loop ends.
    ''' </summary>
    Private Sub RunRig(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim ch As Char
        Dim buf As String = ""

        While COMRig.IsOpen = True
            If COMRig.BytesToRead > 0 Then
                ch = Chr(COMRig.ReadChar())

                If ch = ";" Then
                    Call TweetRig("R " & buf & ";")

                    ' Hands the reply, without its ';', to RigCommand on the UI thread.
                    BackgroundWorker1.ReportProgress(0, buf)
                    buf = ""
                Else
                    buf += ch
                End If
            End If
        End While

    End Sub

    ''' <summary>
    ''' Translates one rig reply into the PC-side form and the display. Many listed prefixes are
    ''' accepted and dropped; unknown ones are logged as [New].
    ''' </summary>
    Private Sub RigCommand(sender As Object, e As ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        Dim RigID As String
        Dim RigTY As String

        RigComList.Focus()

        Dim data As String = e.UserState.ToString()

        ' Replies of zero or one character are ignored; longer ones get thirty spaces so the fixed
        ' offsets below stay in range.
        If data.Length <= 1 Then Exit Sub
        data += "                              "

        Select Case data.Substring(0, 2)
            Case "BG"

            Case "BI"
            Case "BY"


            Case "GT"
            Case "KC"
            Case "ML"
            Case "MS"
            Case "SH"
            Case "TX"

            Case "AG"
            Case "AN"
            Case "NA"

            Case "NR"
            Case "PA"
            Case "PC"
            Case "RF"
            Case "RG"
            Case "RI"
            Case "RL"
            Case "RM"
            Case "XT"

            Case "AI"
                If data.Substring(2, 1) = "0" Then
                    Call SendPC("AI0;")
                Else
                    Call SendPC("AI1;")
                End If

            Case "FA"
                ' The reverse of the PC-side FA rewrite: "FA14074000" goes to the PC as
                ' "FA00014074000;" and is shown as "14,074.000".
                Call SendPC("FA000" & data.Substring(2).TrimEnd() & ";")
                txtFREQ.Text = DispFreq(data.Substring(2, 8))

            Case "ID"
                ' The PC gets the same fixed ID reply whatever the rig reports; the rig's own ID
                ' is only shown, with its name from the table below or "undefined".
                Call SendPC("ID019;")
                RigID = data.Substring(2).Replace(" ", "")
                Width = 300
                txtRigID.Text = RigID

                Select Case RigID
                    Case "0362"
                        RigTY = "FTDX5000"
                    Case "0241"
                        RigTY = "FT-450"
                    Case "0244"
                        RigTY = "FT-450D"
                    Case "0245"
                        RigTY = "FT-450DM"
                    Case "0246"
                        RigTY = "FT-450DS"
                    Case "0310"
                        RigTY = "FT-950"
                    Case "0251"
                        RigTY = "FT-2000"
                    Case "0252"
                        RigTY = "FT-2000D"
                    Case "0582"
                        RigTY = "FTDX1200 w/FFT"
                    Case "0583"
                        RigTY = "FTDX1200 w/o FFT"
                    Case "0101"
                        RigTY = "FTDX9000D"
                    Case "0102"
                        RigTY = "FTDX9000Contest"
                    Case "0103"
                        RigTY = "FTDX9000MP"

                    Case Else
                        RigTY = "undefined"
                End Select
                txtRigType.Text = RigTY

            Case "IF"
                ' Rebuilds a 38-character IF reply from the rig's fields: the eight-digit
                ' frequency at 5, seven characters from 13, the mode character at 20 and four
                ' characters from 22, with fixed fillers between them.
                Call SendPC("IF000" & data.Substring(5, 8) & "     " & data.Substring(13, 7) & "0000" & data.Substring(20, 1) & "000" & data.Substring(22, 4) & ";")
                txtFREQ.Text = DispFreq(data.Substring(5, 8))
                txtMODE.Text = DispMode(data.Substring(20, 1))
                ' The five characters at 13 are read as a sign and four digits of RIT offset.
                txtRIT.Text = DispRIT(data.Substring(13, 5))

            Case "MD"
                ' The reverse of the PC-side MD rewrite: "MD02" goes to the PC as "MD2;".
                Call SendPC("MD" & data.Substring(3, 1) & ";")
                txtMODE.Text = DispMode(data.Substring(3, 1))

            Case Else
                Call TweetNewCmd("Rig " & data & ";")
        End Select

    End Sub

    ''' <summary>
    ''' Log lines carry a side tag, then "S" for sent or "R" for received.
    ''' </summary>
    Private Sub TweetPC(msg As String)
        Call PrintERR("[PC] " & msg)
    End Sub

    ''' <summary>
    ''' The command is logged before writing; when the port is closed it is logged but not sent.
    ''' </summary>
    Private Sub SendRig(cmd As String)
        Call TweetRig("S " & cmd)
        If COMRig.IsOpen = True Then COMRig.Write(cmd)
    End Sub

    Private Sub TweetRig(msg As String)
        Call PrintERR("[Rig] " & msg)
    End Sub

    Private Sub TweetNewCmd(msg As String)
        Call PrintERR("[New] " & msg)
    End Sub

    Private Sub SendPC(cmd As String)
        Call TweetPC("S " & cmd)
        If COMPC.IsOpen = True Then COMPC.Write(cmd)
    End Sub

    ''' <summary>
    ''' Strips leading zeros, then puts "," before the last six digits and "." before the last
    ''' three: "07074000" becomes "7,074.000". The value must keep at least six digits after the
    ''' zeros are removed.
    ''' </summary>
    Private Function DispFreq(freq As String) As String
        Dim n As Integer

        While freq.StartsWith("0")
            freq = freq.Substring(1)
        End While

        n = freq.Length

        Return freq.Substring(0, n - 6) + "," + freq.Substring(n - 6, 3) + "." + freq.Substring(n - 3)
    End Function

    ''' <summary>
    ''' Maps the one-character mode code used in MD and IF replies to its name; any other code shows
    ''' "---".
    ''' </summary>
    Private Function DispMode(mode As String) As String
        Select Case mode
            Case "1"
                Return "LSB"
            Case "2"
                Return "USB"
            Case "3"
                Return "CW"
            Case "4"
                Return "FM"
            Case "5"
                Return "AM"
            Case "6"
                Return "FSK"
            Case "7"
                Return "CW-R"
            Case "8"
                Return "PKT-L"
            Case "9"
                Return "FSK-R"
            Case "A"
                Return "PKT-FM"
            Case "B"
                Return "FM-N"
            Case "C"
                Return "PKT-U"
        End Select

        Return "---"
    End Function

    ''' <summary>
    ''' "+0000" shows as "0.000"; otherwise the sign and first digit come before the point, so
    ''' "+0120" becomes "+0.120".
    ''' </summary>
    Private Function DispRIT(offset As String) As String
        If offset.Substring(1) = "0000" Then
            Return "0.000"
        End If

        Return offset.Substring(0, 2) & "." & offset.Substring(2)
    End Function

    Private Sub MemRead(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseDoubleClick
        Call MemSend()
    End Sub

    ''' <summary>
    ''' Memo lines hold a ten-character right-aligned frequency, a space, then the mode. " 7,074.000
    ''' LSB" gives "07074000", so SetFREQ sends "BS03;" then "FA07074000;", and LSB sends "MD01;".
    ''' </summary>
    Private Sub MemSend()
        If ListBox1.SelectedIndex = -1 Then Exit Sub

        Call SetFREQ(ListBox1.SelectedItem.ToString.Substring(0, 10).Replace(" ", "0").Replace(",", "").Replace(".", ""))

        Select Case ListBox1.SelectedItem.ToString.Substring(11)
            Case "LSB"
                Call SendRig("MD01;")
            Case "USB"
                Call SendRig("MD02;")
            Case "CW"
                Call SendRig("MD03;")
            Case "FM"
                Call SendRig("MD04;")
            Case "AM"
                Call SendRig("MD05;")
            Case "FSK"
                Call SendRig("MD06;")
            Case "CW-R"
                Call SendRig("MD07;")
            Case "PKT-L"
                Call SendRig("MD08;")
            Case "FSK-R"
                Call SendRig("MD09;")
            Case "PKT-FM"
                Call SendRig("MD0A;")
            Case "FM-N"
                Call SendRig("MD0B;")
            Case "PKT-U"
                Call SendRig("MD0C;")
            Case Else
                Call PrintERR("unknown Mode : " & ListBox1.SelectedItem.ToString.Substring(11))
        End Select

        ' Clearing the selection means the next double-click must pick an entry again.
        ListBox1.SelectedItems.Clear()
    End Sub

    Private Sub DelMEMO()
        If ListBox1.SelectedIndex > -1 Then
            ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' Logging is opt-in: nothing is written unless zRig.err already exists at this relative path.
    ''' Each line gets the current time and a CRLF and is appended.
    ''' </summary>
    Private Sub PrintERR(msg As String)
        If My.Computer.FileSystem.FileExists("zRig.err") Then
            My.Computer.FileSystem.WriteAllText("zRig.err", Now.ToString & " " & msg & vbCrLf, True)
        End If
    End Sub

    Private Sub Label2_MouseDoubleClick(sender As Object, e As EventArgs) Handles Label2.MouseDoubleClick
        Dim ps As New PropertySettingDialog

        ' The grid edits the rig port object itself; it is closed first so settings such as
        ' PortName can be changed.
        If COMRig.IsOpen = True Then
            COMRig.Close()
        End If
        ps.PropertyGrid1.SelectedObject = COMRig
        ps.Text = "COM Port Setting for Rig"
        ps.ShowDialog()
        ps.Dispose()

        Call GetRigComList()

        GroupBox1.Visible = True

        ' Brings the radio buttons in line with what was set in the grid; a rate outside the four
        ' choices hides that group. Checking a button raises its handler, which writes the same
        ' value back.
        Select Case COMRig.BaudRate
            Case 4800
                RS4800.Checked = True
            Case 9600
                RS9600.Checked = True
            Case 19200
                RS19200.Checked = True
            Case 38400
                RS38400.Checked = True
            Case Else
                GroupBox1.Visible = False
        End Select

        Select Case COMRig.StopBits
            Case StopBits.One
                Stop1.Checked = True
            Case StopBits.OnePointFive
                Stop1R5.Checked = True
            Case StopBits.Two
                Stop2.Checked = True
        End Select
    End Sub

    Private Sub Bye73(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing the rig port also ends the worker loop.
        If COMRig.IsOpen = True Then
            COMRig.Close()
        End If
        If COMPC.IsOpen = True Then
            COMPC.Close()
        End If
    End Sub

    ''' <summary>
    ''' Refills the port list once the worker ends after the rig port closes. When another port was
    ''' opened before the worker ended, starts the worker again for it instead.
    ''' </summary>
    Private Sub RigClosed(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If COMRig.IsOpen Then
            BackgroundWorker1.RunWorkerAsync()
        Else
            Call GetRigComList()
        End If
    End Sub

    ''' <summary>
    ''' Takes the first two digits of an eight-digit Hz frequency, e.g. "14" gives "BS05;". Keys not
    ''' in this table send no band command.
    ''' </summary>
    Public Sub SetBAND(MHz As String)
        Select Case MHz
            Case "01"
                Call SendRig("BS00;")
            Case "03"
                Call SendRig("BS01;")
            Case "07"
                Call SendRig("BS03;")
            Case "10"
                Call SendRig("BS04;")
            Case "14"
                Call SendRig("BS05;")
            Case "18"
                Call SendRig("BS06;")
            Case "21"
                Call SendRig("BS07;")
            Case "24"
                Call SendRig("BS08;")
            Case "28"
                Call SendRig("BS09;")
            Case "50"
                Call SendRig("BS10;")
        End Select
    End Sub

    ''' <summary>
    ''' f is eight digits in Hz; the band command is sent first, then the frequency.
    ''' </summary>
    Public Sub SetFREQ(f As String)
        Call SetBAND(f.Substring(0, 2))
        Call SendRig("FA" & f & ";")

    End Sub

    Private Sub EnterFREQ(sender As Object, e As MouseEventArgs) Handles txtFREQ.MouseDoubleClick
        Dim s As String = InputBox("Enter Frequency in kHz")

        If IsNumeric(s) Then
            ' kHz are turned into Hz: "7074" gives "7074000", padded below to "07074000"; more
            ' than eight digits is rejected.
            Dim f As String = CInt(CSng(s) * 1000).ToString

            If f.Length > 8 Then Exit Sub

            While f.Length < 8
                f = "0" & f
            End While

            Call SetFREQ(f)
        End If
    End Sub

    Private Sub SelectMODE(sender As Object, e As EventArgs) Handles LSBToolStripMenuItem.Click, CWRToolStripMenuItem.Click, CWToolStripMenuItem.Click, CPKTUToolStripMenuItem.Click, BFMNToolStripMenuItem.Click, AToolStripMenuItem.Click, USBToolStripMenuItem.Click, PKTLToolStripMenuItem.Click, FSKToolStripMenuItem.Click, FSKRToolStripMenuItem.Click, FMToolStripMenuItem.Click, AMToolStripMenuItem.Click

        ' The menu item's text must begin with the mode code, e.g. text starting with "2" sends
        ' "MD02;".
        Call SendRig("MD0" & sender.ToString.Substring(0, 1) & ";")

    End Sub

    Private Sub GetRigID(sender As Object, e As EventArgs) Handles txtRigID.DoubleClick
        Width = 300
        ' The reply is handled by RigCommand's ID case, which fills the ID and type boxes.
        Call SendRig("AI1;")
        Call SendRig("ID;")
    End Sub

    Private Sub SelectBAND(sender As Object, e As EventArgs) Handles ToolStripMenuItem1R9.Click, ToolStripMenuItem28.Click, ToolStripMenuItem24.Click, ToolStripMenuItem21.Click, ToolStripMenuItem18.Click, ToolStripMenuItem14.Click, ToolStripMenuItem10.Click, ToolStripMenuItem50.Click, ToolStripMenuItem3R5.Click, ToolStripMenuItem7.Click

        ' Menu texts "1.9", "3.5" and "7" are turned into two-digit keys; any other text must
        ' already equal a SetBAND key such as "14".
        Select Case sender.ToString
            Case "1.9"
                Call SetBAND("01")
            Case "3.5"
                Call SetBAND("03")
            Case "7"
                Call SetBAND("07")
            Case Else
                Call SetBAND(sender.ToString)
        End Select

    End Sub


    Private Sub MEMOToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MEMOToolStripMenuItem.Click
        Dim t As String

        t = txtFREQ.Text
        ' Pads to ten characters so MemSend's fixed offsets hold; the mode then starts at index
        ' 11.
        While t.Length < 10
            t = " " & t
        End While

        ListBox1.Items.Add(t & " " & txtMODE.Text)

        ' Selecting the new entry brings it into view; the selection is then cleared.
        ListBox1.SelectedIndex = ListBox1.Items.Count - 1
        ListBox1.SelectedItems.Clear()
    End Sub

    Private Sub MEMODeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MEMODeleteToolStripMenuItem.Click
        Call DelMEMO()
    End Sub

    Private Sub MEMOClearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MEMOClearToolStripMenuItem.Click
        ListBox1.Items.Clear()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Call DelMEMO()
    End Sub

    Private Sub StayTopToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles StayTopToolStripMenuItem1.Click
        TopMost = Not TopMost
    End Sub

End Class

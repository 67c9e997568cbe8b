''' <summary>
''' Drives formMain through the helpers of Lines. Each test picks ports, clicks menu items or boxes,
''' writes on the rig and PC far ends, and checks what the form shows and relays. Picking a rig port
''' opens COMRig and starts BackgroundWorker1 reading it, so tests that reopen a port wait for that
''' reader to end first.
''' </summary>
Public Class FormMainTests
    Inherits Lines

    <Fact>
    Public Sub RigSpeedAndStopBitsCloseTheOpenPort()
        ' Opening COMRig first shows that a speed or stop-bit item both sets the value and closes
        ' the port.
        Pick(f.RigComList, "/dev/ttyUSB0")
        f.RS9600.PerformClick()
        Assert.Equal(9600, f.COMRig.BaudRate)
        Assert.False(f.COMRig.IsOpen)
        f.RS38400.PerformClick()
        Assert.Equal(38400, f.COMRig.BaudRate)

        ' The rig reader must stop before the same port is picked again.
        WaitForReaderEnd()
        Pick(f.RigComList, "/dev/ttyUSB0")
        f.Stop1.PerformClick()
        Assert.Equal(StopBits.One, f.COMRig.StopBits)
        Assert.False(f.COMRig.IsOpen)
        f.Stop1R5.PerformClick()
        Assert.Equal(StopBits.OnePointFive, f.COMRig.StopBits)
    End Sub

    <Fact>
    Public Sub SelectingPortsConnectsAndAFailedOpenRefillsTheList()
        ' Another rig port, picked while the reader runs or before its end is handled, is read from.
        Pick(f.RigComList, "/dev/ttyUSB1")
        Pick(f.RigComList, "/dev/ttyUSB0")
        Assert.True(f.COMRig.IsOpen)
        f.RS9600.PerformClick()
        ' Gives the closed port's reader time to run on before ttyUSB0 is picked again, the case
        ' the comment above describes.
        Threading.Thread.Sleep(200)
        Pick(f.RigComList, "/dev/ttyUSB0")
        Rig.Write("FA07074000;")
        ' "07074000" from the rig is shown as "7,074.000", the frequency in kHz with a thousands
        ' separator.
        PumpUntil(Function() f.txtFREQ.Text <> "")
        Assert.True(f.COMRig.IsOpen)
        Assert.Equal("7,074.000", f.txtFREQ.Text)

        Connect()
        Assert.True(f.COMRig.IsOpen AndAlso f.BackgroundWorker1.IsBusy)
        Assert.True(f.COMPC.IsOpen)

        Dim ports = SerialPort.GetPortNames()
        ' DeadPort is a plain file, so opening it fails; the form then clears the selection and
        ' refills both lists from GetPortNames.
        Pick(f.RigComList, DeadPort)
        Pick(f.PCComList, DeadPort)
        Assert.False(f.COMRig.IsOpen OrElse f.COMPC.IsOpen)
        Assert.Equal(-1, f.RigComList.SelectedIndex)
        Assert.Equal(-1, f.PCComList.SelectedIndex)
        Assert.Equal(ports, f.RigComList.Items.Cast(Of String)())
        Assert.Equal(ports, f.PCComList.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub RigRepliesAreShownAndRelayedToThePC()
        Connect()
        Rig.Write("FA14074000;")
        ' The 8-digit rig frequency is relayed with three leading zeros, so 14074000 becomes
        ' 00014074000.
        Assert.Equal("FA00014074000;", Heard(PC, "FA00014074000;"))
        Assert.Equal("14,074.000", f.txtFREQ.Text)

        Rig.Write("MD02;")
        ' Mode code 2 is relayed without the 0 and shown as USB.
        Assert.Equal("MD2;", Heard(PC, "MD2;"))
        Assert.Equal("USB", f.txtMODE.Text)

        ' Frequency at 5, RIT at 13, mode at 20 and four characters at 22.
        Rig.Write("IF001" & "07074000" & "+0150" & "00" & "5" & "0" & "1234" & ";")
        ' The relayed IF reply takes channel 000, the frequency, five spaces, the RIT "+0150"
        ' padded to "+015000", "0000", the mode, "000" and the four trailing characters.
        Dim toPC As String = "IF000" & "07074000" & "     " & "+015000" & "0000" & "5" & "000" & "1234" & ";"
        Assert.Equal(toPC, Heard(PC, toPC))
        Assert.Equal({"7,074.000", "AM", "+0.150"}, {f.txtFREQ.Text, f.txtMODE.Text, f.txtRIT.Text})
        ' A zero RIT offset is shown as "0.000", without its sign; the relay is only drained.
        Rig.Write("IF001" & "07074000" & "-0000" & "00" & "5" & "0" & "1234" & ";")
        Heard(PC, toPC)
        Assert.Equal("0.000", f.txtRIT.Text)

        Rig.Write("ID0362;")
        ' ID 0362 is relayed to the PC as ID019 and shown as FTDX5000; the unknown 9999 below
        ' still relays ID019 but is shown as "undefined".
        Assert.Equal("ID019;", Heard(PC, "ID019;"))
        Assert.Equal({"0362", "FTDX5000"}, {f.txtRigID.Text, f.txtRigType.Text})
        Rig.Write("ID9999;")
        Heard(PC, "ID019;")
        Assert.Equal({"9999", "undefined"}, {f.txtRigID.Text, f.txtRigType.Text})

        ' An ignored reply sends nothing before the next one.
        Rig.Write("AI1;SH0;AI0;")
        Assert.Equal("AI1;AI0;", Heard(PC, "AI1;AI0;"))
    End Sub

    <Fact>
    Public Sub PCCommandsAreRelayedToTheRig()
        Connect()
        ' Each pair is the PC's command and the rig bytes expected. A 11-digit FA becomes a band
        ' select plus the 8-digit FA, and a BS from the PC is not passed on.
        For Each c In {({"FA;", "FA;"}), ({"MD;", "MD0;"}), ({"FA00007074000;", "BS03;FA07074000;"}), ({"MD2;", "MD02;"}), ({"BS05;AI0;", "AI0;"})}
            PCSays(c(0))
            Assert.Equal(c(1), Heard(Rig, c(1)))
        Next

        ' A command whose bytes arrive over two events is joined.
        PCSays("MD")
        PCSays("3;")
        Assert.Equal("MD03;", Heard(Rig, "MD03;"))
    End Sub

    <Fact>
    Public Sub EnteredFrequencyGoesToTheRig()
        Pick(f.RigComList, "/dev/ttyUSB0")
        ' "abc" and "100000" put nothing on the rig line, so only 7074 (kHz) sends BS03 and
        ' FA07074000.
        For Each s In {"abc", "100000", "7074"}
            Answer(s)
            DoubleClick(f.txtFREQ)
        Next
        Assert.Equal("BS03;FA07074000;", Heard(Rig, "BS03;FA07074000;"))
    End Sub

    <Fact>
    Public Sub BandAndModeMenus()
        Pick(f.RigComList, "/dev/ttyUSB0")
        ' The 3.5 and 50 MHz items send BS01 and BS10, and the A item sends MD0A.
        f.ToolStripMenuItem3R5.PerformClick()
        f.ToolStripMenuItem50.PerformClick()
        f.AToolStripMenuItem.PerformClick()
        Assert.Equal("BS01;BS10;MD0A;", Heard(Rig, "BS01;BS10;MD0A;"))
    End Sub

    <Fact>
    Public Sub RigIDBoxAsksForTheID()
        Pick(f.RigComList, "/dev/ttyUSB0")
        DoubleClick(f.txtRigID)
        Assert.Equal("AI1;ID;", Heard(Rig, "AI1;ID;"))
    End Sub

    <Fact>
    Public Sub Memos()
        Connect()
        Rig.Write("FA07074000;MD02;")
        ' Draining the relay ensures the form has taken 7,074.000 and USB before the memo is
        ' stored.
        Heard(PC, "FA00007074000;MD2;")
        f.MEMOToolStripMenuItem.PerformClick()
        Assert.Equal(" 7,074.000 USB", f.ListBox1.Items(0))

        f.ListBox1.SelectedIndex = 0
        DoubleClick(f.ListBox1)
        ' Recalling a memo sends band, frequency and mode, then clears the selection.
        Assert.Equal("BS03;FA07074000;MD02;", Heard(Rig, "BS03;FA07074000;MD02;"))
        Assert.Equal(-1, f.ListBox1.SelectedIndex)

        f.MEMOToolStripMenuItem.PerformClick()
        ' The recall above cleared the selection, so this delete leaves both memos.
        f.MEMODeleteToolStripMenuItem.PerformClick()
        Assert.Equal(2, f.ListBox1.Items.Count)
        f.ListBox1.SelectedIndex = 1
        f.MEMODeleteToolStripMenuItem.PerformClick()
        Assert.Equal(1, f.ListBox1.Items.Count)
        f.MEMOClearToolStripMenuItem.PerformClick()
        Assert.Equal(0, f.ListBox1.Items.Count)
    End Sub

    <Fact>
    Public Sub StayOnTopToggles()
        f.StayTopToolStripMenuItem1.PerformClick()
        Assert.True(f.TopMost)
        f.StayTopToolStripMenuItem1.PerformClick()
        Assert.False(f.TopMost)
    End Sub

    ''' <summary>
    ''' Mono's SerialPort.DiscardNull, ParityReplace and ReceivedBytesThreshold throw
    ''' NotImplementedException when the grid draws them; this hides them from the grid.
    ''' </summary>
    Private Class HideUnimplemented
        Inherits ComponentModel.TypeDescriptionProvider

        ''' <summary>
        ''' Wraps SerialPort's current provider so every other lookup passes through unchanged.
        ''' </summary>
        Public Sub New()
            MyBase.New(ComponentModel.TypeDescriptor.GetProvider(GetType(SerialPort)))
        End Sub

        Public Overrides Function GetTypeDescriptor(t As Type, o As Object) As ComponentModel.ICustomTypeDescriptor
            Return New Descriptor(MyBase.GetTypeDescriptor(t, o))
        End Function

        Private Class Descriptor
            Inherits ComponentModel.CustomTypeDescriptor

            Public Sub New(parent As ComponentModel.ICustomTypeDescriptor)
                MyBase.New(parent)
            End Sub

            Public Overrides Function GetProperties(attributes As Attribute()) As ComponentModel.PropertyDescriptorCollection
                ' Keeps every property except the three names.
                Return New ComponentModel.PropertyDescriptorCollection(MyBase.GetProperties(attributes).Cast(Of ComponentModel.PropertyDescriptor)().Where(Function(p) Not {"DiscardNull", "ParityReplace", "ReceivedBytesThreshold"}.Contains(p.Name)).ToArray())
            End Function
        End Class
    End Class

    <Fact>
    Public Sub DetailedPortSettingsAreShownBackOnTheForm()
        Dim hide As New HideUnimplemented()
        ' Registered only for this test and removed at its end, so other tests see SerialPort's
        ' usual properties.
        ComponentModel.TypeDescriptor.AddProvider(hide, GetType(SerialPort))
        ' The timer is armed first because DoubleClick blocks while the modal dialog is open.
        OnDialog(Sub(d)
                     Dim port = CType(CType(d, PropertySettingDialog).PropertyGrid1.SelectedObject, SerialPort)
                     port.BaudRate = 9600
                     port.StopBits = StopBits.One
                     d.Close()
                 End Sub)
        DoubleClick(f.Label2)
        Assert.True(f.RS9600.Checked AndAlso f.Stop1.Checked AndAlso f.GroupBox1.Visible)

        OnDialog(Sub(d)
                     CType(CType(d, PropertySettingDialog).PropertyGrid1.SelectedObject, SerialPort).BaudRate = 57600
                     d.Close()
                 End Sub)
        DoubleClick(f.Label2)
        ' After 57600 is set in the dialog, GroupBox1 is hidden.
        Assert.False(f.GroupBox1.Visible)
        ComponentModel.TypeDescriptor.RemoveProvider(hide, GetType(SerialPort))
    End Sub

    <Fact>
    Public Sub ClosingTheWindowClosesBothPorts()
        Connect()
        f.Close()
        Assert.False(f.COMRig.IsOpen OrElse f.COMPC.IsOpen)
    End Sub

End Class

''' <summary>
''' Checks formMain just after loading: the rig port at 4800 baud with two stop bits, the matching
''' items checked, and both lists holding the system's port names.
''' </summary>
Public Class StartTest
    Inherits Lines

    <Fact>
    Public Sub LoadsWithRigDefaultsAndPortLists()
        Assert.Equal(4800, f.COMRig.BaudRate)
        Assert.Equal(StopBits.Two, f.COMRig.StopBits)
        Assert.True(f.RS4800.Checked AndAlso f.Stop2.Checked)
        Dim ports = SerialPort.GetPortNames()
        Assert.Contains("/dev/ttyUSB0", ports)
        Assert.Equal(ports, f.RigComList.Items.Cast(Of String)())
        Assert.Equal(ports, f.PCComList.Items.Cast(Of String)())
    End Sub

End Class

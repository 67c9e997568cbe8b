Imports System.IO

Public Class LogTest
    Inherits Lines

    <Fact>
    Public Sub LogsTrafficOnlyWhenTheFileExists()
        File.WriteAllText("zRig.err", "")
        Try
            Connect()
            Rig.Write("FA07074000;ZZ1;MD00;")
            Assert.Equal("FA00007074000;MD0;", Heard(PC, "FA00007074000;MD0;"))

            ' A memo whose mode is not known logs that mode.
            f.MEMOToolStripMenuItem.PerformClick()
            f.ListBox1.SelectedIndex = 0
            DoubleClick(f.ListBox1)

            Dim log As String = File.ReadAllText("zRig.err")
            Assert.Contains(" [Rig] R FA07074000;" & vbCrLf, log)
            Assert.Contains(" [PC] S FA00007074000;" & vbCrLf, log)
            Assert.Contains(" [New] Rig ZZ1 ", log)
            Assert.Contains(" unknown Mode : ---" & vbCrLf, log)
        Finally
            File.Delete("zRig.err")
        End Try

        Rig.Write("MD02;")
        Assert.Equal("MD2;", Heard(PC, "MD2;"))
        Assert.False(File.Exists("zRig.err"))
    End Sub

End Class

Imports System.IO

Public Class LogTest
    Inherits Lines

    ''' <summary>
    ''' Pumps until the log holds text, or two seconds pass, and returns the log. Each reply is sent
    ''' once the last is handled, so that the rig reader and the form never append at once.
    ''' </summary>
    Private Shared Function LogWith(text As String) As String
        Dim log As String = ""
        PumpUntil(Function()
                      Using r As New StreamReader(New FileStream("zRig.err", FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                          log = r.ReadToEnd()
                      End Using
                      Return log.Contains(text)
                  End Function)
        Return log
    End Function

    <Fact>
    Public Sub LogsTrafficOnlyWhenTheFileExists()
        File.WriteAllText("zRig.err", "")
        Try
            Connect()
            Rig.Write("FA07074000;")
            Heard(PC, "FA00007074000;")
            Rig.Write("MD00;")
            Heard(PC, "MD0;")
            Rig.Write("ZZ1;")
            LogWith("[New]")

            ' A memo whose mode is not known logs that mode.
            f.MEMOToolStripMenuItem.PerformClick()
            f.ListBox1.SelectedIndex = 0
            DoubleClick(f.ListBox1)

            Dim log As String = LogWith("unknown Mode")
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

' Drives formMain as the program makes it, and plays the rig and the PC at the far ends of
' stubs/serial-lines.
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public MustInherit Class Lines
    Implements IDisposable

    Protected ReadOnly Rig As New SerialPort("/tmp/zrig-rig")
    Protected ReadOnly PC As New SerialPort("/tmp/zrig-pc")
    Protected ReadOnly f As formMain
    Private ReadOnly ui As Threading.SynchronizationContext

    ' A listed port that cannot be opened: a plain file where Mono looks for serial devices.
    Protected Const DeadPort As String = "/dev/ttyUSB9"

    Protected Sub New()
        IO.File.WriteAllText(DeadPort, "")
        Rig.Open()
        PC.Open()
        ' Drops what an earlier test left unread.
        Rig.DiscardInBuffer()
        PC.DiscardInBuffer()
        f = WindowsApplication1.My.MyProject.Forms.formMain
        f.Show()
        Application.DoEvents()
        ui = Threading.SynchronizationContext.Current
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not f.IsDisposed Then f.Close()
        IO.File.Delete(DeadPort)
        ' Lets the rig reader end before the next test opens the port again.
        WaitForReaderEnd()
        Rig.Close()
        PC.Close()
    End Sub

    ''' <summary>
    ''' Pumps the form's messages until done returns True, or two seconds pass.
    ''' </summary>
    Protected Shared Sub PumpUntil(done As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(2)
        While Not done() AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Waits for the rig reader to end, as it does once COMRig closes.
    ''' </summary>
    Protected Sub WaitForReaderEnd()
        PumpUntil(Function() Not f.BackgroundWorker1.IsBusy)
    End Sub

    Protected Sub Connect()
        Pick(f.RigComList, "/dev/ttyUSB0")
        Pick(f.PCComList, "/dev/ttyUSB1")
    End Sub

    ''' <summary>
    ''' Selects a port as a user would. The rig reader then reports to the form's context, as in the
    ''' program, and not to the one that xunit puts around a test.
    ''' </summary>
    Protected Sub Pick(list As ListBox, port As String)
        Threading.SynchronizationContext.SetSynchronizationContext(ui)
        list.SelectedItem = port
    End Sub

    ''' <summary>
    ''' Reads from a far end until it holds as many characters as expected, or two seconds pass.
    ''' </summary>
    Protected Shared Function Heard(port As SerialPort, expected As String) As String
        Dim got As String = ""
        PumpUntil(Function()
                      If port.BytesToRead > 0 Then got += port.ReadExisting()
                      Return got.Length >= expected.Length
                  End Function)
        Return got
    End Function

    ''' <summary>
    ''' Sends to COMPC from the PC's end and raises DataReceived as .NET would; Mono never does.
    ''' </summary>
    Protected Sub PCSays(s As String)
        PC.Write(s)
        PumpUntil(Function() f.COMPC.BytesToRead >= s.Length)
        Dim args = GetType(SerialDataReceivedEventArgs).GetConstructor(BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(SerialData)}, Nothing).Invoke({SerialData.Chars})
        GetType(SerialPort).GetMethod("OnDataReceived", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(SerialDataReceivedEventArgs)}, Nothing).Invoke(f.COMPC, {args})
    End Sub

    Protected Shared Sub DoubleClick(c As Control)
        Dim m As New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)
        c.GetType().GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {m})
        c.GetType().GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {m})
    End Sub

    ''' <summary>
    ''' Runs act on the UI thread once a modal dialog other than formMain is open.
    ''' </summary>
    Protected Sub OnDialog(act As Action(Of Form))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each d As Form In Application.OpenForms
                                   If d IsNot f Then
                                       t.Stop()
                                       act(d)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    ''' <summary>
    ''' Answers the next InputBox with text, as a user would.
    ''' </summary>
    Protected Sub Answer(text As String)
        OnDialog(Sub(d)
                     d.Controls.OfType(Of TextBox)().First().Text = text
                     d.AcceptButton.PerformClick()
                 End Sub)
    End Sub

End Class

''' <summary>
''' Dialog class whose PropertyGrid1 the tests use to edit a SerialPort.
''' </summary>
Public Class PropertySettingDialog

End Class

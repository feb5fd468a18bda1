''' <summary>
''' VXM serial driver. LoadDriver loads the driver library from its file; every other call is handed
''' on, late bound, to the library's driver object under the same name.
''' </summary>
Friend Class ClsDriverVxm
    Private Driver As Object

    Public Sub LoadDriver(ByVal DllPath As String)
        Driver = Activator.CreateInstance(System.Reflection.Assembly.LoadFrom(DllPath).GetType("VxmSerialDriver.Driver", True))
    End Sub

    Public Sub UnLoadDriver()
        Driver = Nothing
    End Sub

    Public Sub DebugWindowShow()
        Driver.DebugWindowShow()
    End Sub

    Public Sub DebugWindowHide()
        Driver.DebugWindowHide()
    End Sub

    Public Sub PortOpen(ByVal Port As Integer, ByVal BaudRate As Integer)
        Driver.PortOpen(Port, BaudRate)
    End Sub

    Public Sub PortClose()
        Driver.PortClose()
    End Sub

    Public Sub BringOnline()
        Driver.BringOnline()
    End Sub

    Public Sub BringOffline()
        Driver.BringOffline()
    End Sub

    Public Sub SendCommandsToPort(ByVal Commands As String)
        Driver.SendCommandsToPort(Commands)
    End Sub
End Class

' Stand-in for the controller maker's serial driver library, a Windows DLL not to be had here.
' The VXM controller is a device and is not rebuilt: port N is the plain file named by the setting
' (environment variable) COM<N>, which receives the bytes that the controller would.
' Only the members that ClsDriverVxm calls.
Public Class Driver
    Private Port As System.IO.StreamWriter
    Private ReadOnly DebugWindow As New Form With {.Text = "VXM Driver Debug"}
    Private ReadOnly DebugList As New ListBox With {.Dock = DockStyle.Fill, .HorizontalScrollbar = True}

    Public Sub New()
        DebugWindow.Controls.Add(DebugList)
    End Sub

    Public Sub DebugWindowShow()
        DebugWindow.Show()
    End Sub

    Public Sub DebugWindowHide()
        DebugWindow.Hide()
    End Sub

    Public Sub PortOpen(ByVal PortNumber As Integer, ByVal BaudRate As Integer)
        Port = New System.IO.StreamWriter(Environment.GetEnvironmentVariable("COM" & PortNumber), True)
        DebugList.Items.Add("Port COM" & PortNumber & " opened at " & BaudRate & " baud")
    End Sub

    Public Sub PortClose()
        Port.Close()
        DebugList.Items.Add("Port closed")
    End Sub

    ''' <summary>F: the controller's on-line command.</summary>
    Public Sub BringOnline()
        SendCommandsToPort("F")
    End Sub

    ''' <summary>Q: quit on-line mode.</summary>
    Public Sub BringOffline()
        SendCommandsToPort("Q")
    End Sub

    Public Sub SendCommandsToPort(ByVal Commands As String)
        Port.Write(Commands)
        DebugList.Items.Add("Sent: " & Commands)
    End Sub
End Class

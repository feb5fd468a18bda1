''' <summary>
''' VXM command filter. LoadDll loads the commands library from its file; AutoFormatCommands is
''' handed on, late bound, to the library's object.
''' </summary>
Friend Class ClsVxmCommands
    Private Commands As Object

    Public Sub LoadDll(ByVal DllPath As String)
        Commands = Activator.CreateInstance(System.Reflection.Assembly.LoadFrom(DllPath).GetType("VxmCommands.CommandFilter", True))
    End Sub

    Public Sub UnLoadDll()
        Commands = Nothing
    End Sub

    Public Function AutoFormatCommands(ByVal ImportFile As String, ByVal CommandsPerLine As Integer) As String
        AutoFormatCommands = Commands.AutoFormatCommands(ImportFile, CommandsPerLine)
    End Function
End Class

' Stand-in for the controller maker's commands library, a Windows DLL not to be had here.
' Only the member that ClsVxmCommands calls.
Public Class CommandFilter
    ''' <summary>
    ''' Splits the comma-separated program into its commands (the empty one after a final comma
    ''' dropped) and puts CommandsPerLine of them on each line, comma-separated, CR LF between lines.
    ''' </summary>
    Public Function AutoFormatCommands(ByVal Program As String, ByVal CommandsPerLine As Integer) As String
        Dim Commands As New List(Of String)(Program.Split(","c))
        If Commands(Commands.Count - 1) = "" Then Commands.RemoveAt(Commands.Count - 1)
        Dim Lines As New List(Of String)
        For First As Integer = 0 To Commands.Count - 1 Step CommandsPerLine
            Lines.Add(String.Join(",", Commands.GetRange(First, Math.Min(CommandsPerLine, Commands.Count - First))))
        Next
        AutoFormatCommands = String.Join(vbCrLf, Lines)
    End Function
End Class

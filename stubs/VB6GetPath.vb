' Stand-in for VB6.GetPath of Microsoft.VisualBasic.Compatibility, a library not to be had here.
' Only the member that ModCommon calls.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6
    Module ProgramFolder
        ''' <summary>The folder that holds the running program, with no trailing separator.</summary>
        Public Function GetPath() As String
            GetPath = System.AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
        End Function
    End Module
End Namespace

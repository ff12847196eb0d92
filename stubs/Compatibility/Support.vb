' Stand-in for GetPath of the VB6 compatibility library (Microsoft.VisualBasic.Compatibility),
' which can't be had here.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6
    Public Module Support
        ''' <summary>
        ''' The folder the program runs from, without a trailing separator.
        ''' </summary>
        Public Function GetPath() As String
            Return System.AppDomain.CurrentDomain.BaseDirectory.TrimEnd(System.IO.Path.DirectorySeparatorChar)
        End Function
    End Module
End Namespace

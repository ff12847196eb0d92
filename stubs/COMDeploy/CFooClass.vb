' Stand-in for the VB6 COM server COMDeploy's CFoo class, which can't be had here.
Public Class CFooClass
    ''' <summary>
    ''' The component's greeting.
    ''' </summary>
    Public Function Bar() As String
        Return "Hello from COMDeploy.CFoo"
    End Function
End Class

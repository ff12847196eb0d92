' Stand-in for the VB6 COM server VB6's MyWeakComponent class, which can't be had here.
Public Class MyWeakComponentClass
    ''' <summary>
    ''' Hands back a new array: MyDataArray's items followed by Name and Age. MyDataArray is left
    ''' as it was.
    ''' </summary>
    Public Function UpdatedData(ByVal Name As String, ByVal Age As Integer, ByVal MyDataArray() As String) As String()
        Dim Result As New List(Of String)(MyDataArray)
        Result.Add(Name)
        Result.Add(CStr(Age))
        Return Result.ToArray()
    End Function
End Class

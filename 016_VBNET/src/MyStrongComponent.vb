Public Class MyStrongComponent
    Function UpdatedData(ByVal Name As String, ByVal Age As Integer, ByVal MyDataArray() As String) As String()
        ' A new legacy object is created on every call, so no state carries over between calls.
        Dim VB6Objects As New VB6.MyWeakComponentClass
        Dim Result() As String = VB6Objects.UpdatedData(Name, Age, MyDataArray)
        ' Drops this method's reference to the legacy object before the array is returned.
        VB6Objects = Nothing
        Return Result
    End Function
End Class

' Stand-in for the VB6 COM server VB6's BusinessComponent class, which can't be had here.
' It looks users up in Users.txt, shipped beside this assembly: one user a line, as
' username,first name,last name,age.
Public Class BusinessComponentClass
    ''' <summary>
    ''' Fills the user's names and age; a name not in Users.txt leaves them as they were.
    ''' </summary>
    Public Sub GetUserData(ByRef Username As String, ByRef FirstName As String, ByRef LastName As String, ByRef Age As Short)
        Dim Folder As String = IO.Path.GetDirectoryName(New Uri(GetType(BusinessComponentClass).Assembly.CodeBase).LocalPath)
        For Each Line As String In IO.File.ReadAllLines(IO.Path.Combine(Folder, "Users.txt"))
            Dim Fields() As String = Line.Split(","c)
            If Fields(0) = Username Then
                FirstName = Fields(1)
                LastName = Fields(2)
                Age = CShort(Fields(3))
            End If
        Next
    End Sub
End Class

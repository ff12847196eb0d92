Namespace Global.MyTextBox
    ''' <summary>
    ''' A text box that also carries the value behind its text.
    ''' </summary>
    Public Class MyTextBox
        Inherits System.Windows.Forms.TextBox

        Public Property UnderlyingValue As Object
    End Class
End Namespace

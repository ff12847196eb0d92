''' <summary>
''' Checks that showing Client.Form1 sets MyTextBox1's underlying value to "Test" while its text
''' stays the control's name.
''' </summary>
Public Class Form1Tests
    <Fact>
    Public Sub LoadSetsTheUnderlyingValueAndKeepsTheText()
        Using Form As New Client.Form1
            Form.Show()
            Dim Box As MyTextBox.MyTextBox = CType(Form.Controls("MyTextBox1"), MyTextBox.MyTextBox)
            Assert.Equal("Test", Box.UnderlyingValue)
            Assert.Equal("MyTextBox1", Box.Text)
        End Using
    End Sub
End Class

''' <summary>
''' Tests frmMain's two buttons by clicking each one and capturing the message box it raises.
''' MessageOf starts a timer before the click, and the timer's tick reads the box's text from a
''' private field and closes the box. This lets PerformClick return with the text already captured.
''' </summary>
Public Class frmMainTests
    ''' <summary>
    ''' Clicks the button and returns the text of the message box it shows, closing the box.
    ''' </summary>
    Private Shared Function MessageOf(Button As Button) As String
        Dim Shown As String = Nothing
        Dim Closer As New Timer With {.Interval = 100}
        AddHandler Closer.Tick, Sub()
                                    For Each Box As Form In New ArrayList(Application.OpenForms)
                                        ' Mono's message box keeps its text in this field.
                                        Dim Text As Reflection.FieldInfo = Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                        If Text IsNot Nothing Then
                                            Shown = CStr(Text.GetValue(Box))
                                            Box.Close()
                                        End If
                                    Next
                                End Sub
        Closer.Start()
        Button.PerformClick()
        ' Disposing stops the timer, so it no longer scans open forms once the box is gone.
        Closer.Dispose()
        Return Shown
    End Function

    <Fact>
    Public Sub EachButtonShowsItsText()
        Using Form As New HelloWorldToDeploy.frmMain
            Form.Show()
            Assert.Equal("Hello world", MessageOf(CType(Form.Controls("btnSay"), Button)))
            ' The expected text matches the greeting that CFooClass.Bar returns.
            Assert.Equal("Hello from COMDeploy.CFoo", MessageOf(CType(Form.Controls("btnSayCOM"), Button)))
        End Using
    End Sub
End Class

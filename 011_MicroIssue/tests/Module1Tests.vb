''' <summary>
''' Runs Module1.Main with a timer that stops after one tick, takes the first open form and closes
''' it. The test then checks that this form is a frmMain and is the one held in fMainForm.
''' </summary>
Public Class Module1Tests
    <Fact>
    Public Sub MainOpensFrmMainAsTheMainWindow()
        Dim Opened As Form = Nothing
        Dim Closer As New Timer With {.Interval = 100}
        AddHandler Closer.Tick, Sub()
                                    Closer.Stop()
                                    Opened = Application.OpenForms(0)
                                    Opened.Close()
                                End Sub
        Closer.Start()
        MicroIssue.Module1.Main()
        Assert.IsType(Of MicroIssue.frmMain)(Opened)
        Assert.Same(MicroIssue.Module1.fMainForm, Opened)
    End Sub
End Class

''' <summary>
''' Tests the picture drop form without a real drag. Drag builds a file-drop DataObject and invokes
''' a private handler by name, passing the picture panel as sender. The tests then read the list,
''' the selection and the shown image straight afterwards. All paths resolve from the test output
''' folder to a shared Pictures folder holding one bmp, one jpg and one gif.
''' </summary>
Public Class Form1Tests
    Private Shared ReadOnly Pictures As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../Pictures"))
    Private Shared ReadOnly Bmp As String = IO.Path.Combine(Pictures, "Picture1.bmp")
    Private Shared ReadOnly Jpg As String = IO.Path.Combine(Pictures, "Picture2.jpg")
    Private Shared ReadOnly Gif As String = IO.Path.Combine(Pictures, "Picture3.gif")

    ''' <summary>
    ''' Calls one of Form1's drag handlers on the picture panel with these files, as a drop from
    ''' another window would, and returns the event's arguments.
    ''' </summary>
    Private Shared Function Drag(Form As OLEDragAndDrop.Form1, Handler As String, ParamArray Files() As String) As DragEventArgs
        ' Key state and coordinates are zero, Copy is the allowed effect and None the starting
        ' one, so a handler that accepts the drop must set Effect itself.
        Dim Args As New DragEventArgs(New DataObject(DataFormats.FileDrop, Files), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
        ' The handlers are private instance methods, hence these binding flags; a misspelt name
        ' makes GetMethod return Nothing and the call fail.
        GetType(OLEDragAndDrop.Form1).GetMethod(Handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, {Form.PictureDisplay, Args})
        Return Args
    End Function

    <Fact>
    Public Sub StartShowsTheListAndPanel()
        ' Puts a folder under stubs first on PATH, so a program named Explorer that is started by
        ' name resolves there.
        Environment.SetEnvironmentVariable("PATH", IO.Path.GetFullPath(IO.Path.Combine(Pictures, "../../stubs/Explorer")) & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Using Form As New OLEDragAndDrop.Form1, Closer As New Timer With {.Interval = 100}
            ' Closes the start message, the only other form that is open.
            AddHandler Closer.Tick, Sub()
                                        ' OpenForms is copied first because closing a form changes
                                        ' that collection during the loop.
                                        For Each Box As Form In New ArrayList(Application.OpenForms)
                                            If Box IsNot Form Then Box.Close()
                                        Next
                                    End Sub
            Closer.Start()
            Form.Show()
            Assert.True(Form.PictureDisplay.Visible)
            Assert.True(Form.FileList.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub DropListsNewFilesOnceAndShowsTheLast()
        Using Form As New OLEDragAndDrop.Form1
            Drag(Form, "PictureDisplay_DragDrop", Bmp, Jpg)
            Assert.Equal({Bmp, Jpg}, Form.FileList.Items.Cast(Of String)())
            Assert.Equal(Jpg, Form.FileList.SelectedItem)
            Assert.True(Form.PictureDisplay.Image.RawFormat.Equals(Imaging.ImageFormat.Jpeg))
            ' Dropping Bmp again adds no second entry and selects its existing index, 0.
            Drag(Form, "PictureDisplay_DragDrop", Bmp)
            Assert.Equal(2, Form.FileList.Items.Count)
            Assert.Equal(0, Form.FileList.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub DragEnterAcceptsBmpJpgAndGifOnly()
        Using Form As New OLEDragAndDrop.Form1
            Assert.Equal(DragDropEffects.Copy, Drag(Form, "PictureDisplay_DragEnter", "/tmp/cat.jpg").Effect)
            ' The extension check is exact: .jpeg is refused, and one unaccepted file refuses the
            ' whole drop.
            Assert.Equal(DragDropEffects.None, Drag(Form, "PictureDisplay_DragEnter", "/tmp/cat.jpeg").Effect)
            Assert.Equal(DragDropEffects.None, Drag(Form, "PictureDisplay_DragEnter", "/tmp/cat.jpg", "/tmp/notes.txt").Effect)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAListedFileShowsIt()
        Using Form As New OLEDragAndDrop.Form1
            Form.FileList.Items.AddRange({Jpg, Gif})
            ' Setting the index alone, with no drop, must load that file into the panel.
            Form.FileList.SelectedIndex = 1
            Assert.True(Form.PictureDisplay.Image.RawFormat.Equals(Imaging.ImageFormat.Gif))
        End Using
    End Sub
End Class

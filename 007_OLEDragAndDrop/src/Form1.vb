Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form1
	''' <summary>
	''' Default instance returned by DefInstance; it is set by the constructor or replaced through
	''' the setter.
	''' </summary>
	Shared m_vb6FormDefInstance As Form1
	''' <summary>
	''' True only while DefInstance is constructing a form, so the constructor knows to register
	''' itself as the default.
	''' </summary>
	Shared m_InitializingDefInstance As Boolean
	<System.STAThread()> Public Shared Sub Main()
		System.Windows.Forms.Application.Run(New Form1())
	End Sub
	''' <summary>
	''' Lazily creates a new default form when none exists or the current one has been disposed, so
	''' callers always get a usable instance.
	''' </summary>
	Public Shared Property DefInstance() As Form1
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Form1()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Form1)
			m_vb6FormDefInstance = Value
		End Set
	End Property
    Public Sub New()
        MyBase.New()
        ' Only the first qualifying instance becomes the default; later instances never overwrite
        ' it.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Reflection failures, such as a missing entry point, are swallowed so
                ' construction still reaches InitializeComponent.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Compares each list entry to the path with a case-sensitive ordinal Equals. It falls through
    ''' to the implicit False when nothing matches.
    ''' </summary>
    Private Function EntryExists(ByVal filePath As String) As Boolean
        Dim entry As String
        For Each entry In FileList.Items
            If entry.Equals(filePath) Then
                Return True
            End If
        Next entry
    End Function
    ''' <summary>
    ''' Walks every entry without stopping, so if duplicates existed the last match would be the one
    ''' selected.
    ''' </summary>
    Private Sub SelectListItem(ByRef filePath As String)
        Dim x As Integer
        For x = 0 To FileList.Items.Count - 1
            If FileList.Items.Item(x).Equals(filePath) Then
                FileList.SelectedIndex = x
            End If
        Next x
    End Sub
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Graphic As System.Drawing.Graphics
        PictureDisplay.AllowDrop = True
        MsgBox("Drag pictures from the Windows File Explorer on to the right-hand panel to display and add to the listbox", MsgBoxStyle.OkOnly)
        ' Showing the form and pumping messages first lets the window paint before Explorer opens
        ' and takes focus.
        Me.Show()
        System.Windows.Forms.Application.DoEvents()
        Shell("Explorer.exe " & GetPath() & "\..\..\Pictures", AppWinStyle.NormalFocus, False)
        ' Drawing on a CreateGraphics surface is not kept, so the next repaint of the form erases
        ' these shapes.
        Graphic = Me.CreateGraphics
        Graphic.DrawLine(System.Drawing.Pens.Crimson, 0, 20, 100, 20)
        Graphic.DrawEllipse(System.Drawing.Pens.Black, 24, 24, 30, 30)
        Graphic.Dispose()
    End Sub
    Private Sub PictureDisplay_DragDrop(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DragEventArgs) Handles PictureDisplay.DragDrop
        Dim iData As System.Windows.Forms.IDataObject
        Dim filePaths() As String
        Dim x As Integer
        Debug.WriteLine("DragDrop")
        ' Disposing the old image releases the file that Image.FromFile holds open.
        If Not PictureDisplay.Image Is Nothing Then
            PictureDisplay.Image.Dispose()
            PictureDisplay.Image = Nothing
        End If
        iData = eventArgs.Data
        filePaths = CType(iData.GetData(DataFormats.FileDrop, True), String())
        ' Each dropped path is either appended and selected or reselected, so after a multi-file
        ' drop the last file ends up selected and shown.
        For x = 0 To filePaths.Length - 1
            If Not EntryExists(filePaths(x)) Then
                FileList.SelectedIndex = FileList.Items.Add(filePaths(x))
            Else
                SelectListItem(filePaths(x))
            End If
        Next x
        ' A new selection has already shown its picture through SelectedIndexChanged.
        If PictureDisplay.Image Is Nothing Then PictureDisplay.Image = System.Drawing.Image.FromFile(CStr(FileList.SelectedItem))
    End Sub
    Private Sub PictureDisplay_DragEnter(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DragEventArgs) Handles PictureDisplay.DragEnter
        Dim Ext As String
        Dim iData As System.Windows.Forms.IDataObject
        Dim filePaths() As String
        Dim x As Integer
        Debug.WriteLine("DragEnter")
        iData = eventArgs.Data
        If iData.GetDataPresent(DataFormats.FileDrop) Then
            filePaths = CType(iData.GetData(DataFormats.FileDrop, True), String())
            ' Each dropped file is checked, by its last four characters in upper case, and one that
            ' fails refuses the whole drop. For example, "C:\pics\cat.jpg" gives ".JPG" and is
            ' accepted, while "cat.jpeg" gives "JPEG" and is refused.
            For x = 0 To filePaths.Length - 1
                Ext = UCase(Microsoft.VisualBasic.Right(filePaths(x), 4))
                Select Case Ext
                    Case ".BMP", ".JPG", ".GIF"
                        eventArgs.Effect = System.Windows.Forms.DragDropEffects.Copy
                    Case Else
                        eventArgs.Effect = System.Windows.Forms.DragDropEffects.None
                        Exit For
                End Select
            Next x
        Else
            eventArgs.Effect = System.Windows.Forms.DragDropEffects.None
        End If
    End Sub
    Private Sub PictureDisplay_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles PictureDisplay.MouseDown
        Dim ddeFiles As DataObject
        ' FileDrop data is an array of paths, so the single selected path is wrapped in a
        ' one-element array.
        Dim filePaths(0) As String
        filePaths(0) = CStr(FileList.SelectedItem)
        ddeFiles = New System.Windows.Forms.DataObject(DataFormats.FileDrop, filePaths)
        PictureDisplay.DoDragDrop(ddeFiles, System.Windows.Forms.DragDropEffects.Copy)
    End Sub
    Private Sub FileList_SelectedIndexChanged(ByVal sender As Object, ByVal eventArgs As System.EventArgs) Handles FileList.SelectedIndexChanged
        ' An index of -1 means nothing is selected, so the current picture is left as it is.
        If Not FileList.SelectedIndex = -1 Then
            If Not PictureDisplay.Image Is Nothing Then
                PictureDisplay.Image.Dispose()
                PictureDisplay.Image = Nothing
            End If
            PictureDisplay.Image = System.Drawing.Image.FromFile(CStr(FileList.SelectedItem))
        End If
    End Sub
End Class

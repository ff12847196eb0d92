Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub

	Public WithEvents FileList As System.Windows.Forms.ListBox
	Public WithEvents PictureDisplay As System.Windows.Forms.PictureBox
	Public ToolTip1 As System.Windows.Forms.ToolTip
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.PictureDisplay = New System.Windows.Forms.PictureBox
        Me.FileList = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'PictureDisplay
        '
        Me.PictureDisplay.BackColor = System.Drawing.SystemColors.Control
        Me.PictureDisplay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureDisplay.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureDisplay.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PictureDisplay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PictureDisplay.Location = New System.Drawing.Point(288, 8)
        Me.PictureDisplay.Name = "PictureDisplay"
        Me.PictureDisplay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictureDisplay.Size = New System.Drawing.Size(462, 588)
        Me.PictureDisplay.TabIndex = 1
        Me.PictureDisplay.TabStop = False
        '
        'FileList
        '
        Me.FileList.BackColor = System.Drawing.SystemColors.Window
        Me.FileList.Cursor = System.Windows.Forms.Cursors.Default
        Me.FileList.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileList.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FileList.IntegralHeight = False
        Me.FileList.ItemHeight = 16
        Me.FileList.Location = New System.Drawing.Point(8, 8)
        Me.FileList.Name = "FileList"
        Me.FileList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FileList.Size = New System.Drawing.Size(272, 584)
        Me.FileList.TabIndex = 0
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.ClientSize = New System.Drawing.Size(759, 604)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.PictureDisplay, Me.FileList})
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(5, 38)
        Me.Name = "Form1"
        Me.Text = "OLEDragAndDrop - VB .NET"
        Me.ResumeLayout(False)

    End Sub
End Class

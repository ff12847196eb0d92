Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents MyTextBox1 As MyTextBox.MyTextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        MyTextBox1 = New MyTextBox.MyTextBox
        Me.SuspendLayout()
        '
        'MyTextBox1
        '
        Me.MyTextBox1.Location = New System.Drawing.Point(24, 32)
        Me.MyTextBox1.Name = "MyTextBox1"
        Me.MyTextBox1.Size = New System.Drawing.Size(248, 22)
        Me.MyTextBox1.TabIndex = 0
        Me.MyTextBox1.Text = "MyTextBox1"
        Me.MyTextBox1.UnderlyingValue = Nothing
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(292, 252)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.MyTextBox1})
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)

    End Sub

End Class

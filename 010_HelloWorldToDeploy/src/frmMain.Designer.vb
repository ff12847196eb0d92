Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Friend WithEvents btnSayCOM As System.Windows.Forms.Button
    Friend WithEvents btnSay As System.Windows.Forms.Button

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
    Private components As System.ComponentModel.Container

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.btnSay = New System.Windows.Forms.Button
        Me.btnSayCOM = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnSay
        '
        Me.btnSay.Location = New System.Drawing.Point(448, 200)
        Me.btnSay.Name = "btnSay"
        Me.btnSay.Size = New System.Drawing.Size(160, 40)
        Me.btnSay.TabIndex = 0
        Me.btnSay.Text = "Say Say Say"
        '
        'btnSayCOM
        '
        Me.btnSayCOM.Location = New System.Drawing.Point(8, 200)
        Me.btnSayCOM.Name = "btnSayCOM"
        Me.btnSayCOM.Size = New System.Drawing.Size(200, 40)
        Me.btnSayCOM.TabIndex = 1
        Me.btnSayCOM.Text = "Hello From COM"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(10, 28)
        Me.ClientSize = New System.Drawing.Size(624, 252)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSayCOM, Me.btnSay})
        Me.Font = New System.Drawing.Font("Comic Sans MS", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmMain"
        Me.Text = "Test Application "
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class

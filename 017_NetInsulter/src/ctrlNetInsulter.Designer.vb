Partial Public Class ctrlNetInsulter
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblInsult = New System.Windows.Forms.Label()
        Me.btnHit = New System.Windows.Forms.Button()
        Me.cbChildren = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lblInsult
        '
        Me.lblInsult.Location = New System.Drawing.Point(24, 24)
        Me.lblInsult.Name = "lblInsult"
        Me.lblInsult.Size = New System.Drawing.Size(392, 48)
        Me.lblInsult.TabIndex = 0
        '
        'btnHit
        '
        Me.btnHit.Location = New System.Drawing.Point(24, 80)
        Me.btnHit.Name = "btnHit"
        Me.btnHit.Size = New System.Drawing.Size(392, 48)
        Me.btnHit.TabIndex = 1
        Me.btnHit.Text = "Hit me!"
        '
        'cbChildren
        '
        Me.cbChildren.Checked = True
        Me.cbChildren.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbChildren.Location = New System.Drawing.Point(24, 144)
        Me.cbChildren.Name = "cbChildren"
        Me.cbChildren.Size = New System.Drawing.Size(392, 48)
        Me.cbChildren.TabIndex = 2
        Me.cbChildren.Text = "Children are watching"
        '
        'ctrlNetInsulter
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbChildren, Me.btnHit, Me.lblInsult})
        Me.Font = New System.Drawing.Font("Comic Sans MS", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctrlNetInsulter"
        Me.Size = New System.Drawing.Size(440, 216)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnHit As System.Windows.Forms.Button
    Friend WithEvents lblInsult As System.Windows.Forms.Label
    Friend WithEvents cbChildren As System.Windows.Forms.CheckBox

End Class

Partial Class frmMain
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
    Friend WithEvents AxctrlInsulter1 As AxAxCtrInsulter.AxctrlInsulter

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.AxctrlInsulter1 = New AxAxCtrInsulter.AxctrlInsulter
        CType(Me.AxctrlInsulter1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxctrlInsulter1
        '
        Me.AxctrlInsulter1.Enabled = True
        Me.AxctrlInsulter1.Location = New System.Drawing.Point(128, 32)
        Me.AxctrlInsulter1.Name = "AxctrlInsulter1"
        Me.AxctrlInsulter1.OcxState = CType(resources.GetObject("AxctrlInsulter1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxctrlInsulter1.Size = New System.Drawing.Size(400, 219)
        Me.AxctrlInsulter1.TabIndex = 0
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.ClientSize = New System.Drawing.Size(656, 328)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.AxctrlInsulter1})
        Me.Name = "frmMain"
        Me.Text = "Windows Form Client for an AxControl"
        CType(Me.AxctrlInsulter1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

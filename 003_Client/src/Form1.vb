Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts the message loop with a new Form1 and returns only after that window closes.
    ''' </summary>
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1)
    End Sub

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs after InitializeComponent set UnderlyingValue to Nothing, so this replaces
        ' it before first display.
        MyTextBox1.UnderlyingValue = "Test"
    End Sub
End Class

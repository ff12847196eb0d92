''' <summary>
''' The program's main window.
''' </summary>
Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        Me.Text = "frmMain"
    End Sub
End Class

Imports System.ComponentModel
Imports System.Windows.Forms


Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ActiveX controls need a single-threaded COM apartment, so the entry thread must be marked
    ''' STA before the form creates the hosted control.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' Run shows the form and pumps its messages, returning only after the form closes.
        System.Windows.Forms.Application.Run(New frmMain())
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class

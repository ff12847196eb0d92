Option Strict On
Option Explicit On
Imports System.ComponentModel
Imports System.Windows.Forms
Imports COMDeploy

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entry point: Application.Run shows a new frmMain and runs the message loop until that form
    ''' closes.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New frmMain)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub btnSay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSay.Click
        MessageBox.Show("Hello world")
    End Sub

    Private Sub btnSayCOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSayCOM.Click
        ' Creating CFooClass needs the COM component registered on this machine; otherwise New
        ' throws, and this handler does not catch it.
        Dim Foo As New CFooClass
        ' Bar's text goes straight into the message box.
        MessageBox.Show(Foo.Bar)
    End Sub

End Class

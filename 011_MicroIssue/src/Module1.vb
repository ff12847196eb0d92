Option Strict Off
Option Explicit On
Module Module1
    ''' <summary>
    ''' Assigned before Run, so other code can reach the open window.
    ''' </summary>
    Public fMainForm As frmMain
	<System.STAThread()>
	Public Sub Main()
        fMainForm = New frmMain
        ' Blocks until this form closes, then the program ends.
        System.Windows.Forms.Application.Run(fMainForm)
	End Sub

End Module

''' <summary>
''' Checks that a newly built frmMain, never shown, holds AxctrlInsulter1 as the ActiveX wrapper
''' type.
''' </summary>
Public Class frmMainTests
    <Fact>
    Public Sub FormHostsTheInsulterWrapper()
        Using Form As New WinformClientWithAxControl.frmMain
            Assert.IsType(Of AxAxCtrInsulter.AxctrlInsulter)(Form.Controls("AxctrlInsulter1"))
        End Using
    End Sub
End Class

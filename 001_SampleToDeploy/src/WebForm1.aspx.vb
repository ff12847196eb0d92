''' <summary>
''' Code-behind for the shop page; its control fields are filled from the page markup, and its
''' handlers are wired by Handles clauses rather than by attributes in the markup.
''' </summary>
Public Class WebForm1
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    ''' <summary>
    ''' ASP.NET binds each Protected WithEvents field to the markup control with the same ID, so
    ''' renaming a field without renaming that control's ID leaves the field Nothing.
    ''' </summary>
    Protected WithEvents cbDino4 As System.Web.UI.WebControls.CheckBox
    Protected WithEvents Image1 As System.Web.UI.WebControls.Image
    Protected WithEvents TextBox1 As System.Web.UI.WebControls.TextBox
    Protected WithEvents cbDino3 As System.Web.UI.WebControls.CheckBox
    Protected WithEvents cbFood As System.Web.UI.WebControls.CheckBox
    Protected WithEvents cbDino1 As System.Web.UI.WebControls.CheckBox
    Protected WithEvents Image2 As System.Web.UI.WebControls.Image
    Protected WithEvents Image3 As System.Web.UI.WebControls.Image
    Protected WithEvents Image4 As System.Web.UI.WebControls.Image
    Protected WithEvents btnBuy As System.Web.UI.WebControls.Button
    Protected WithEvents cbDino2 As System.Web.UI.WebControls.CheckBox

    ''' <summary>
    ''' Runs before Page_Load; the InitializeComponent it calls is empty, so this currently sets
    ''' nothing up.
    ''' </summary>
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Reads only cbFood; the four animal checkboxes are never read, so the message is the same
    ''' whichever animals are ticked.
    ''' </summary>
    Private Sub btnBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuy.Click
        ' Plain assignment replaces earlier text, so pressing buy again does not stack messages.
        TextBox1.Text = "We would like to congratulate you with your pruchase of a Utahraptor "
        If cbFood.Checked Then
            ' Appended after a CR+LF pair only when the food box is ticked.
            TextBox1.Text += vbCrLf & "Food included is: 2 other raptors and a Mars bar to keep him going."
        End If


    End Sub
End Class

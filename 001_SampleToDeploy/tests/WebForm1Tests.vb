''' <summary>
''' Tests the web page end to end over HTTP. The test hosts the src site on port 8081, and Buy is
''' used only inside that Using block. Buy downloads the page, copies its hidden __ fields, ticks
''' cbDino1 and optionally cbFood, posts Buy, and returns the decoded text area.
''' </summary>
Public Class WebForm1Tests
    Const Page As String = "http://127.0.0.1:8081/WebForm1.aspx"

    ''' <summary>
    ''' Posts the page back as a browser does, with its hidden fields, and returns what the text
    ''' box then holds.
    ''' </summary>
    Private Shared Function Buy(Client As Net.WebClient, Food As Boolean) As String
        Dim Fields As New Collections.Specialized.NameValueCollection
        ' Only inputs with a double-underscore name whose name, id and value attributes appear in
        ' that order are copied.
        For Each Field As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(Client.DownloadString(Page), "name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            Fields.Add(Field.Groups(1).Value, Field.Groups(2).Value)
        Next
        Fields.Add("cbDino1", "on")
        If Food Then Fields.Add("cbFood", "on")
        Fields.Add("btnBuy", "Buy")
        Dim Answer As String = Text.Encoding.UTF8.GetString(Client.UploadValues(Page, Fields))
        ' The pattern skips the one line break that follows the opening textarea tag.
        Return Net.WebUtility.HtmlDecode(Text.RegularExpressions.Regex.Match(Answer, "<textarea[^>]*>\r?\n([^<]*)</textarea>").Groups(1).Value)
    End Function

    <Fact>
    Public Sub BuyAddsTheFoodLineOnlyWhenFoodIsTicked()
        Dim Congratulation As String = "We would like to congratulate you with your pruchase of a Utahraptor "
        Using New WebHost.HostProcess(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../src"), 8081)
            Dim Client As New Net.WebClient
            Assert.Equal(Congratulation & vbCrLf & "Food included is: 2 other raptors and a Mars bar to keep him going.", Buy(Client, True))
            Assert.Equal(Congratulation, Buy(Client, False))
        End Using
    End Sub
End Class

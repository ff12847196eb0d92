''' <summary>
''' Hosts the insulter control on a shown form and clicks its button twice. With the starting
''' settings, the label must show one of five child-friendly phrases. After ChildrenWatching is
''' turned off and the mean category is chosen, the label must show text beginning with "HE".
''' </summary>
Public Class ctrlNetInsulterTests
    <Fact>
    Public Sub HitMeShowsAChildFriendlyPhraseOnlyWhileChildrenWatch()
        Using Form As New Form, Insulter As New NetInsulter.ctrlNetInsulter
            Form.Controls.Add(Insulter)
            Form.Show()
            Dim HitMe As Button = CType(Insulter.Controls("btnHit"), Button)
            Dim Phrase As Control = Insulter.Controls("lblInsult")
            HitMe.PerformClick()
            Assert.Contains(Phrase.Text, {"You've been good", "It's bed time", "It's teletubbie time", "You want some chocolate", "Can I get you a cola?"})
            Insulter.ChildrenWatching = False
            Insulter.InsultCategory = NetInsulter.ctrlNetInsulter.eCategory.eMean
            HitMe.PerformClick()
            Assert.StartsWith("HE", Phrase.Text)
        End Using
    End Sub
End Class

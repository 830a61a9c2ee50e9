Imports Xunit

Public Class MakerViewTests

    <Fact>
    Public Sub MakerSeesOwnAccountsAndRecordLimit()
        Dim maker As Browser = Browser.SignIn("maker1")
        ' Takes the inner HTML of the select whose id ends in uxAccount; Singleline lets .*? run
        ' across line breaks.
        Dim options As String = Regex.Match(maker.Html, "<select[^>]*uxAccount""[^>]*>(.*?)</select>", RegexOptions.Singleline).Groups(1).Value
        ' maker1 gets the placeholder plus two accounts, each shown as number and name.
        Assert.Equal({"Select", "0101000001 - ACME TRADING LTD", "0101000002 - ACME EXPORTS USD"},
                     Regex.Matches(options, ">([^<]+)</option>").Select(Function(m) m.Groups(1).Value).ToArray())
        Assert.Contains("NOTE : Batch file with 20 or less records are allowed to upload.", maker.Text)
    End Sub

    <Fact>
    Public Sub UserWithoutRightsGetsOnlySelect()
        Dim viewer As Browser = Browser.SignIn("viewer")
        Dim options As String = Regex.Match(viewer.Html, "<select[^>]*uxAccount""[^>]*>(.*?)</select>", RegexOptions.Singleline).Groups(1).Value
        ' A user without rights gets only the placeholder.
        Assert.Equal({"Select"}, Regex.Matches(options, ">([^<]+)</option>").Select(Function(m) m.Groups(1).Value).ToArray())
    End Sub

End Class

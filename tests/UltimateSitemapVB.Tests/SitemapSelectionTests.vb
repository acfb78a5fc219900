''' <summary>
''' Checks how the sitemap control's starting node, chosen by ID, URL or depth, and its child-level
''' limit decide which links it draws, through SitePage.Change postbacks that also resend the lists'
''' other selections.
''' </summary>
Public Class SitemapSelectionTests
    <Fact>
    Public Sub ChosenIDShowsThatNodesChildrenAndDepthResetsTheOtherLists()
        Dim page As SitePage = SitePage.Open("SitemapSelection.aspx").Change("ddlStartingNodeID", "tree")
        Assert.Equal({"Sitemap style", "Sitemap selection", "User rights", "Data binding"}, page.Links("us"))
        ' After a depth is chosen, the ID and URL lists come back on their empty item and only
        ' User rights is left.
        page = page.Change("ddlStartingDepth", "2")
        Assert.Equal("", page.Selected("ddlStartingNodeID"))
        Assert.Equal("", page.Selected("ddlStartingNodeUrl"))
        Assert.Equal({"User rights"}, page.Links("us"))
    End Sub

    <Fact>
    Public Sub UrlChoosesTheChildrenOfTheNodeWithThatUrl()
        Dim page As SitePage = SitePage.Open("SitemapSelection.aspx").Change("ddlStartingNodeUrl", "PathDisplay.aspx?node=sitemap")
        Assert.Equal({"Path selection", "Path style", "Path data binding"}, page.Links("us"))
    End Sub

    <Fact>
    Public Sub ChildLevelsLimitTheLevelsBelowEachItemAndLastAcrossPostbacks()
        Dim page As SitePage = SitePage.Open("SitemapSelection.aspx").Change("ddlStartingNodeID", "tree").Change("ddlChildLevelsDisplayed", "0")
        Assert.Equal({"Sitemap style", "Sitemap selection", "Data binding"}, page.Links("us"))
        ' The tree starting node picked two postbacks earlier is still posted, so raising the
        ' limit to 1 brings User rights back.
        page = page.Change("ddlChildLevelsDisplayed", "1")
        Assert.Contains("User rights", page.Links("us"))
    End Sub
End Class

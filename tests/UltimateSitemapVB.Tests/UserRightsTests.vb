''' <summary>
''' Checks that the user list on the user rights page limits the tree's links: the default user sees
''' three public nodes, another user sees all eight, and a third loses a whole subtree.
''' </summary>
Public Class UserRightsTests
    <Fact>
    Public Sub EachUserSeesTheNodesMeantForThem()
        Dim page As SitePage = SitePage.Open("user_rights.aspx")
        Assert.Equal({"Public area", "News", "Contact"}, page.Links("us"))
        Assert.Equal({"Public area", "News", "Contact", "Members area", "Forum", "Administration", "User accounts", "Reports"},
                     page.Change("ddlCurrentUser", "Alice").Links("us"))
    End Sub

    <Fact>
    Public Sub RestrictedNodeHidesItsWholeSubtree()
        Dim links As List(Of String) = SitePage.Open("user_rights.aspx").Change("ddlCurrentUser", "Bob").Links("us")
        ' Downloads shows, so this user sees past the public nodes while the Administration branch
        ' stays hidden.
        Assert.Contains("Downloads", links)
        Assert.DoesNotContain("Administration", links)
        Assert.DoesNotContain("User accounts", links)
        Assert.DoesNotContain("Reports", links)
    End Sub
End Class

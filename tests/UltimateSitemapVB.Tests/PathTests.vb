''' <summary>
''' Exercises the path control on the path sample pages: each test opens a page, follows links or
''' posts drop-down changes through SitePage, and compares the rendered path. Path reduces a
''' control's HTML to the joined, HTML-decoded texts of elements whose text runs straight into a
''' closing tag, so nodes and separators form one string such as "Home &gt; Support". Chained Change
''' calls each post from the page the previous call returned, so earlier selections carry forward
''' into later checks.
''' </summary>
Public Class PathTests
    ''' <summary>
    ''' The texts that the path control shows, nodes and separators, in order.
    ''' </summary>
    Public Shared Function Path(ByVal page As SitePage, Optional ByVal id As String = "usp") As String
        ' The wrapping span adds nothing, because its content starts with a tag; a separator's
        ' &gt; is decoded to > by Matches.
        Return String.Concat(SitePage.Matches(page.Control(id), ">([^<]+)</"))
    End Function
End Class

Public Class PathDataBindingTests
    <Fact>
    Public Sub FollowingTwoLinksGivesTwoPaths()
        Dim page As SitePage = SitePage.Open("PathDataBinding.aspx").Follow("Hardware")
        Assert.Equal("Company > Products > Hardware", PathTests.Path(page))
        ' The second Follow starts from the Hardware page, so the link must also appear there.
        Assert.Equal("Company > Services > Training", PathTests.Path(page.Follow("Training")))
    End Sub
End Class

Public Class PathDisplayTests
    <Fact>
    Public Sub DirectionSeparatorClassesAndLinkSettingsShow()
        Dim page As SitePage = SitePage.Open("PathDisplay.aspx").Follow("Path control")
        ' By default the root and middle nodes are links with their own classes, and the current
        ' node is a plain span.
        Assert.Equal("<span id=""usp""><a class=""p1root"" href=""?node=home"">Home</a><span class=""p1sep""> &gt; </span><a class=""p1node"" href=""?node=products"">Products</a>" &
                     "<span class=""p1sep""> &gt; </span><a class=""p1node"" href=""?node=software"">Software</a><span class=""p1sep""> &gt; </span><span class=""p1current"">Path control</span></span>",
                     page.Control("usp"))
        ' Reversing the direction puts the current node first and the root last, with the new
        ' separator and classes on every part.
        page = page.Change("ddlPathDirection", "CurrentToRoot").Change("ddlPathSeparator", " / ").Change("ddlPathSeparatorCssClass", "p2sep")
        page = page.Change("ddlRootNodeCssClass", "p2root").Change("ddlNodeCssClass", "p2node").Change("ddlCurrentNodeCssClass", "p2current")
        Assert.Equal("<span id=""usp""><span class=""p2current"">Path control</span><span class=""p2sep""> / </span><a class=""p2node"" href=""?node=software"">Software</a>" &
                     "<span class=""p2sep""> / </span><a class=""p2node"" href=""?node=products"">Products</a><span class=""p2sep""> / </span><a class=""p2root"" href=""?node=home"">Home</a></span>",
                     page.Control("usp"))
        ' With node links off and the current-node link on, the current node is the only anchor
        ' and the root turns into a span with its class kept.
        page = page.Change("ddlRenderNodesAsLinks", "False").Change("ddlRenderCurrentNodeAsLink", "True")
        Assert.Equal({"Path control"}, page.Links("usp"))
        Assert.Contains("<span class=""p2root"">Home</span>", page.Control("usp"))
    End Sub
End Class

Public Class PathSelectionTests
    <Fact>
    Public Sub MatchingParentLevelsAndElementsChooseThePath()
        Dim page As SitePage = SitePage.Open("PathSelection.aspx?node=sitemap")
        Assert.Equal("Home > Products > Software > Sitemap control", PathTests.Path(page))
        ' For the same node=sitemap query string, AbsolutePath matching leaves only Home in the
        ' path.
        page = page.Change("ddlNodeMatch", "AbsolutePath")
        Assert.Equal("Home", PathTests.Path(page))
        ' The node ID is chosen before the match mode, and Change reposts it, so both choices hold
        ' for the next render.
        page = page.Change("ddlCurrentNodeID", "faq").Change("ddlNodeMatch", "ID")
        Assert.Equal("Home > Support > FAQ", PathTests.Path(page))
        ' One parent level keeps only Support above FAQ and drops Home.
        page = page.Change("ddlParentLevelsDisplayed", "1")
        Assert.Equal("Support > FAQ", PathTests.Path(page))
        ' Parents leaves out the current node itself, so only Support remains.
        page = page.Change("ddlPathElements", "Parents")
        Assert.Equal("Support", PathTests.Path(page))
    End Sub
End Class

Public Class PathStyleTests
    <Fact>
    Public Sub EachOfTheEightPathsHasItsOwnLook()
        Dim page As SitePage = SitePage.Open("PathStyle.aspx")
        Dim expected() As String = {"Home > Products > Software > Sitemap control", "Path control / Software / Products / Home", "Products | Software",
            "Home :: Support :: FAQ", "Hardware - Products - Home", "Products >> Software >> Sitemap control", "Home . Products . Software", "FAQ ~ Support"}
        ' Index n pairs expected(n - 1) with control usp n and its separator class pn sep, for
        ' example usp3 with "Products | Software" and p3sep.
        For index As Integer = 1 To 8
            Assert.Equal(expected(index - 1), PathTests.Path(page, "usp" & index))
            Assert.Contains("<span class=""p" & index & "sep"">", page.Control("usp" & index))
        Next
    End Sub
End Class

Public Class PathMatchingTests
    <Fact>
    Public Sub NoCurrentNodeDrawsNothing()
        ' Control returns an empty string only when no element carries the id, so the page must
        ' draw no path element at all.
        Assert.Equal("", SitePage.Open("PathDisplay.aspx?node=none").Control("usp"))
    End Sub

    <Fact>
    Public Sub RelativeUrlsResolveAgainstThePageWithCaseIgnored()
        ' The upper-case NODE key and the capitalised value still select the support node.
        Assert.Equal("Home > Support", PathTests.Path(SitePage.Open("PathDisplay.aspx?NODE=Support")))
        Assert.Equal("Home > Support", PathTests.Path(SitePage.Open("PathSelection.aspx?node=support")))
    End Sub
End Class

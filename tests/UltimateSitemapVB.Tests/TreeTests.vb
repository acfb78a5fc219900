''' <summary>
''' Tests the tree view of the sitemap control: the image files it draws, the classes on its links,
''' the nodes each company page shows, and how expansion and sibling position choose plus, minus,
''' folder, join and line images. Images are read from the img src values inside the control, and a
''' collapsed branch shows as a display:none style. The company test reads the site's XML node file
''' into a DataSet and rebuilds each top-level node's descendants to compare with the drawn links.
''' </summary>
Public Class DisplayTreeTests
    Private Shared Function Images(ByVal page As SitePage) As List(Of String)
        ' Returns the decoded src values in document order; an empty list means the tree drew no
        ' images.
        Return SitePage.Matches(page.Control("us"), "<img[^>]* src=""([^""]*)""")
    End Function

    <Fact>
    Public Sub EachListChangesTheTreeImages()
        Dim page As SitePage = SitePage.Open("DisplayTree.aspx")
        Assert.Contains("images/set1/folderopen.gif", Images(page))
        Assert.Contains("images/set1/leaf.gif", Images(page))
        ' Folder-only display drops the leaf image and draws line images instead.
        page = page.Change("ddlTreeFolderDisplay", "ShowFolderOnly")
        Assert.DoesNotContain("images/set1/leaf.gif", Images(page))
        Assert.Contains("images/set1/line.gif", Images(page))
        ' Plus/minus-only junctions drop the line images, and an expanded tree shows minus.
        page = page.Change("ddlTreeJunctionDisplay", "ShowPlusMinusOnly")
        Assert.DoesNotContain("images/set1/line.gif", Images(page))
        Assert.Contains("images/set1/minus.gif", Images(page))
        ' Picking a set2 leaf image also moves the folder and junction lists to set2, so every src
        ' starts with images/set2/.
        page = page.Change("ddlTreeFolderLeafImage", "images/set2/leaf.gif")
        Assert.Equal("images/set2/folderclosed.gif", page.Selected("ddlTreeFolderClosedImage"))
        Assert.Equal("images/set2/", page.Selected("ddlTreeJunctionImagePath"))
        Assert.All(Images(page), Sub(src) Assert.StartsWith("images/set2/", src))
        page = page.Change("ddlTreeImageCssClass", "treeimageframe")
        Assert.Contains("<img class=""treeimageframe""", page.Control("us"))
        Assert.DoesNotContain("display:none", page.Control("us"))
        ' This postback result is not stored in page, so the disabled check below still starts
        ' from the expanded page.
        Assert.Contains("display:none", page.Change("ddlTreeExpandAll", "False").Control("us"))
        page = page.Change("ddlTreeDisabled", "True")
        ' A disabled tree draws no images and hides no branch.
        Assert.Empty(Images(page))
        Assert.DoesNotContain("display:none", page.Control("us"))
    End Sub
End Class

Public Class SitemapStyleTests
    <Fact>
    Public Sub OneListMovesAllThreeAndTheClassesShowOnTheirNodes()
        ' Picking one leaf class posts back with the matching parent and child classes already
        ' selected.
        Dim page As SitePage = SitePage.Open("SitemapStyle.aspx").Change("ddlLeafNodeCssClass", "leafred")
        Assert.Equal("parentred", page.Selected("ddlParentNodeCssClass"))
        Assert.Equal("childred", page.Selected("ddlChildNodeCssClass"))
        Dim html As String = page.Control("us")
        Assert.Contains("<a class=""parentred"" href=""DisplayTree.aspx"">", html)
        Assert.Contains("<a class=""childred"" href=""SitemapSelection.aspx"">", html)
        Assert.Contains("<a class=""leafred"" href=""SitemapStyle.aspx"">", html)
    End Sub
End Class

Public Class CompanyPagesTests
    <Fact>
    Public Sub EachCompanyPageShowsItsOwnCompanysNodes()
        Dim data As New DataSet()
        ' The path climbs from the test output folder to the site's XML file, with separators
        ' adjusted for the running OS.
        data.ReadXml(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..\..\..\..\..\001_UltimateSitemapVB\src\companies.xml".Replace("\"c, IO.Path.DirectorySeparatorChar)))
        Dim nodes As DataTable = data.Tables(0)
        ' Rows with no ParentID are the top-level nodes, and each ID names the page opened below.
        For Each company As DataRow In nodes.Select("ParentID IS NULL")
            Dim ids As New List(Of String) From {CStr(company("ID"))}
            Dim expected As New List(Of String)
            ' One pass in row order adds a row once its parent ID is already in ids, so all
            ' descendants are gathered when each parent row comes before its children.
            For Each node As DataRow In nodes.Rows
                If Not node.IsNull("ParentID") AndAlso ids.Contains(CStr(node("ParentID"))) Then
                    ids.Add(CStr(node("ID")))
                    expected.Add(CStr(node("Text")))
                End If
            Next
            Dim links As List(Of String) = SitePage.Open(ids(0) & ".aspx").Links("us")
            ' Sorting both lists means only the set of texts must match, not their order.
            links.Sort()
            expected.Sort()
            Assert.Equal(expected, links)
        Next
    End Sub

    <Fact>
    Public Sub SiemensTakesTheExpansionFromTheQueryString()
        Assert.DoesNotContain("display:none", SitePage.Open("siemens.aspx?TreeExpandAll=True").Control("us"))
        Assert.Contains("display:none", SitePage.Open("siemens.aspx?TreeExpandAll=False").Control("us"))
        ' Lower-case true gives the collapsed tree, the same as False.
        Assert.Contains("display:none", SitePage.Open("siemens.aspx?TreeExpandAll=true").Control("us"))
    End Sub
End Class

Public Class TreeRulesTests
    <Fact>
    Public Sub PlusMinusAndFolderImagesFollowTheExpansion()
        Dim page As SitePage = SitePage.Open("DisplayTree.aspx")
        ' {0} is the image shown now, {1} the closed image and {2} the open image, all bound to
        ' the us_1 block.
        Dim tree As String = "<img class=""treeimage"" src=""images/set1/{0}.gif"" alt="""" data-toggle=""us_1"" data-closed=""images/set1/{1}.gif"" data-open=""images/set1/{2}.gif"""
        Assert.Contains(String.Format(tree, "minus", "plus", "minus"), page.Control("us"))
        page = page.Change("ddlTreeExpandAll", "False")
        ' Collapsing switches only the shown image to plus; the open and closed targets stay the
        ' same.
        Assert.Contains(String.Format(tree, "plus", "plus", "minus"), page.Control("us"))
        Assert.Contains(String.Format(tree, "folderclosed", "folderclosed", "folderopen"), page.Control("us"))
        Assert.Contains("<div id=""us_1"" style=""display:none"">", page.Control("us"))
    End Sub

    <Fact>
    Public Sub LastLeafTakesJoinBottomAndLinesFollowLaterSiblings()
        Dim html As String = SitePage.Open("Samples.aspx").Control("us")
        Dim line As String = "<div>{0}<a href=""{1}"">"
        Dim image As String = "<img src=""images/set1/{0}.gif"" alt="""">"
        Dim blank As String = String.Format(image, "blank")
        ' A leaf with later siblings takes join, while the last leaf in its group takes
        ' joinbottom.
        Assert.Contains(String.Format(line, blank & String.Format(image, "join"), "TableCellStyle.aspx"), html)
        Assert.Contains(String.Format(line, blank & String.Format(image, "joinbottom"), "table_style.aspx"), html)
        ' A deeper leaf adds a line column because its parent still has later siblings.
        Assert.Contains(String.Format(line, blank & String.Format(image, "line") & String.Format(image, "joinbottom"), "user_rights.aspx"), html)
    End Sub
End Class

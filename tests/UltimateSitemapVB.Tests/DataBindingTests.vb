''' <summary>
''' Opens the data-binding sample and the samples index, checking that the bound nodes show as links
''' in document order and that the index links every named sample page.
''' </summary>
Public Class DataBindingTests
    <Fact>
    Public Sub TheXmlFilesNodesShowAsLinks()
        Dim page As SitePage = SitePage.Open("DataBinding.aspx")
        Assert.Equal({"Company", "Products", "Software", "Hardware", "Services", "Consulting", "Training", "About us"}, page.Links("us"))
        Assert.Contains("href=""PathDataBinding.aspx?node=software""", page.Control("us"))
    End Sub
End Class

Public Class SamplesTests
    <Fact>
    Public Sub TheIndexLinksEverySamplePage()
        ' The capture stops at a quote or question mark, so a link such as
        ' PathDisplay.aspx?node=sitemap still counts as PathDisplay.aspx in the checks below.
        Dim hrefs As List(Of String) = SitePage.Matches(SitePage.Open("Samples.aspx").Control("us"), "href=""([^""?]*)")
        For Each page As String In ("Default DisplayTree SitemapSelection SitemapStyle TableCellStyle TableSeparator table_style user_rights DataBinding " &
                "PathDisplay PathSelection PathStyle PathDataBinding apple bmw cnet dell expedia fedex google intel lycos microsoft nestle siemens sony sun").Split(" "c)
            Assert.Contains(page & ".aspx", hrefs)
        Next
    End Sub
End Class

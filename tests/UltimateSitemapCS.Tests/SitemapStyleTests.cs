/*
 * Posts one class choice to the sitemap-style sample and checks that the parent and leaf lists
 * follow it to the matching red classes. It then reads the class of each link or span in the
 * control in document order.
 */
using Xunit;

namespace UltimateSitemapCS.Tests
{
    public class SitemapStyleTests
    {
        [Fact]
        public void ChosenListMovesTheOthersAndEachClassReachesItsNodes()
        {
            SitePage page = SitePage.Open("SitemapStyle.aspx").Change("ddlChildNodeCssClass", "childred");
            Assert.Equal(("parentred", "leafred"), (page.Selected("ddlParentNodeCssClass"), page.Selected("ddlLeafNodeCssClass")));
            // Items, then nodes below them with children, then nodes without, in tree order.
            Assert.Equal("parentred leafred parentred childred leafred leafred leafred parentred childred leafred leafred leafred parentred",
                string.Join(" ", SitePage.Matches(page.Control("us"), "<(?:a|span) class=\"([^\"]*)\"")));
        }
    }
}

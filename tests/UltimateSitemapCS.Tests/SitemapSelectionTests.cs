/*
 * Posts a starting node ID to the sitemap-selection sample and checks the links drawn below that
 * node. It then posts a starting depth and checks that both the node ID and node Url lists fall
 * back to their empty item.
 */
using Xunit;

namespace UltimateSitemapCS.Tests
{
    public class SitemapSelectionTests
    {
        [Fact]
        public void ChosenIDShowsThatNodesChildrenAndDepthResetsTheOtherLists()
        {
            SitePage page = SitePage.Open("SitemapSelection.aspx").Change("ddlStartingNodeID", "selection");
            Assert.Equal(new[] { "Starting node", "By ID", "By Url", "Child levels" }, page.Links("us"));
            page = page.Change("ddlStartingDepth", "2");
            Assert.Equal(("", ""), (page.Selected("ddlStartingNodeID"), page.Selected("ddlStartingNodeUrl")));
            Assert.Equal(new[] { "Parent node class", "Child node class", "By ID", "By Url" }, page.Links("us"));
        }
    }
}

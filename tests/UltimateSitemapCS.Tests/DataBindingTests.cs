/*
 * Loads the data-binding sample page and checks that the links drawn by the control with id us
 * come in this order.
 */
using Xunit;

namespace UltimateSitemapCS.Tests
{
    public class DataBindingTests
    {
        [Fact]
        public void LinksOfTheBoundFileShowInOrder()
        {
            Assert.Equal(new[] { "Sample pages", "Table display", "Table cell style", "Tree display", "Sitemap style", "Sitemap selection", "Bound data", "DataBinding.xml" },
                SitePage.Open("DataBinding.aspx").Links("us"));
        }
    }
}

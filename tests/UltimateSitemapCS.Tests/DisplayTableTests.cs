/*
 * Drives the table-display sample through a chain of drop-down postbacks, each building on the
 * page the last returned. After each step it reduces the rendered table to a compact grid string
 * and compares it. Only the four links named in Items count, so other links in a cell are ignored.
 */
using System.Linq;
using Xunit;

namespace UltimateSitemapCS.Tests
{
    public class DisplayTableTests
    {
        /// <summary>
        /// Intersect keeps only these texts, in the cell's own order, and the first word of each
        /// labels the cell.
        /// </summary>
        static readonly string[] Items = { "Table display", "Tree display", "Sitemap selection", "Data binding" };

        // Rows split by "/", cells by "|", the first words of a cell's items joined by "+".
        static string Grid(SitePage page) => string.Join("/", SitePage.Matches(page.Control("us"), "<tr>(.*?)</tr>").Select(row =>
            string.Join("|", SitePage.Matches(row, "<td[^>]*>(.*?)</td>").Select(cell =>
                string.Join("+", SitePage.Matches(cell, "<a [^>]*>([^<]*)</a>").Intersect(Items).Select(item => item.Split(' ')[0]))))));

        [Fact]
        public void CountFillOrderFormatAndManualFillReshapeTheGrid()
        {
            SitePage page = SitePage.Open("DisplayTable.aspx").Change("ddlColumnCount", "3");
            // With three columns and the default fill, the four items fill the first row left to
            // right and leave two empty cells in the second.
            Assert.Equal("Table|Tree|Sitemap/Data||", Grid(page));
            page = page.Change("ddlTableAutoFillType", "ColumnWise");
            // ColumnWise fills down each column first, so Table and Tree share the first column,
            // Sitemap and Data the second, and the third stays empty.
            Assert.Equal("Table|Sitemap|/Tree|Data|", Grid(page));
            page = page.Change("ddlTableFormat", "FixedRows_VariableColumns").Change("ddlRowCount", "3");
            Assert.Equal("Table|Tree/Sitemap|/Data|", Grid(page));
            // The list is disabled here, so Change no longer posts it.
            Assert.Equal("RowWise", page.Selected("ddlTableAutoFillType"));
            Assert.Matches("<select name=\"ddlTableAutoFillType\"[^>]* disabled=\"disabled\"", page.Html);
            page = page.Change("ddlTableFillType", "ManualFill");
            // Manual fill resets both counts to two, and each split list marks 2,2 as chosen among
            // three splits.
            Assert.Equal(("2", "2"), (page.Selected("ddlRowCount"), page.Selected("ddlColumnCount")));
            foreach (string list in new[] { "ddlColumnsPerRow", "ddlRowsPerColumn" })
                Assert.Equal(new[] { "1,3", "2,2*", "3,1" }, page.Options(list).Select(text => text == page.Selected(list) ? text + "*" : text));
            // The 1,3 split puts one item in the first row and three in the second.
            Assert.Equal("Table||/Tree|Sitemap|Data", Grid(page.Change("ddlColumnsPerRow", "1,3")));
        }
    }
}

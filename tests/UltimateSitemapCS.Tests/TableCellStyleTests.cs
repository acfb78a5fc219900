/*
 * Sets cell styles on the table-cell-style sample by successive postbacks and checks that all four
 * cells of the control's table carry the same attributes each time.
 */
using System.Collections.Generic;
using System.Linq;
using Xunit;

namespace UltimateSitemapCS.Tests
{
    public class TableCellStyleTests
    {
        static List<string> Cells(SitePage page) => SitePage.Matches(page.Control("us"), "<td[^>]*>");

        [Fact]
        public void ClassOverrideSizesAndAlignmentsReachEveryCell()
        {
            SitePage page = SitePage.Open("TableCellStyle.aspx").Change("ddlTableCellCssClass", "cellblue");
            // Before any size is chosen, each cell has only its class and the left and top
            // alignment, with no height or width.
            Assert.Equal(Enumerable.Repeat("<td class=\"cellblue\" align=\"left\" valign=\"top\">", 4), Cells(page));
            page = page.Change("ddlTableCellCssClassOverride", "cellred").Change("ddlTableCellHeight", "50px").Change("ddlTableCellWidth", "200px")
                .Change("ddlTableCellHorizontalAlign", "Center").Change("ddlTableCellVerticalAlign", "Bottom");
            // The override class takes the place of cellblue in every cell.
            Assert.Equal(Enumerable.Repeat("<td class=\"cellred\" height=\"50px\" width=\"200px\" align=\"center\" valign=\"bottom\">", 4), Cells(page));
        }
    }
}

/*
 * Walks the tree-display sample through folder, junction, image-set, expansion and disabled
 * settings, one postback after another. After each step it checks the full set of image paths the
 * control may show. Images takes every src, data-closed and data-open value, drops duplicates and
 * sorts them ordinally. The names passed to Gifs are listed in that same order, so the two
 * sequences compare directly.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Xunit;

namespace UltimateSitemapCS.Tests
{
    public class DisplayTreeTests
    {
        static string[] Gifs(string set, params string[] names) => names.Select(name => "images/" + set + "/" + name + ".gif").ToArray();

        // Every image the tree may show, shown now or swapped in by a click.
        static IEnumerable<string> Images(SitePage page) =>
            SitePage.Matches(page.Control("us"), " (?:src|data-closed|data-open)=\"([^\"]*)\"").Distinct().OrderBy(src => src, StringComparer.Ordinal);

        [Fact]
        public void DisplaysAndImageSetChangeTheImagesCollapsingHidesChildrenAndDisablingDropsImages()
        {
            SitePage page = SitePage.Open("DisplayTree.aspx").Change("ddlTreeFolderDisplay", "ShowFolderAndLeaf");
            Assert.Equal(Gifs("set1", "folderclosed", "folderopen", "leaf"), Images(page));
            string[] all = { "blank", "folderclosed", "folderopen", "join", "joinbottom", "leaf", "line", "minus", "plus" };
            page = page.Change("ddlTreeJunctionDisplay", "ShowPlusMinusWithLines");
            // Lines and plus-minus junctions add six images to the three folder and leaf ones,
            // nine in all.
            Assert.Equal(Gifs("set1", all), Images(page));
            page = page.Change("ddlTreeFolderLeafImage", "images/set2/leaf.gif");
            // Picking the set2 leaf image moves every image to set2.
            Assert.Equal(Gifs("set2", all), Images(page));
            page = page.Change("ddlTreeExpandAll", "False");
            // With expand-all off, each of the five child containers is hidden.
            Assert.Equal(Enumerable.Repeat(" style=\"display:none\"", 5), SitePage.Matches(page.Control("us"), "<div id=\"us_\\d+\"([^>]*)>"));
            page = page.Change("ddlTreeDisabled", "True");
            // Once disabled, the tree draws no images and hides no container, even though
            // expand-all is still off.
            Assert.DoesNotContain("<img", page.Control("us"));
            Assert.DoesNotContain("display:none", page.Control("us"));
        }
    }
}

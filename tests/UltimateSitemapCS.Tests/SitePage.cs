using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;
using Xunit;

namespace UltimateSitemapCS.Tests
{
    /// <summary>
    /// A page of the running C# site, loaded over HTTP, that posts back a drop-down change
    /// as a browser does. sites.sh sets CS_SITE_URL.
    /// </summary>
    public class SitePage
    {
        public static readonly string BaseUrl = Environment.GetEnvironmentVariable("CS_SITE_URL") ?? "http://127.0.0.1:8082/";
        public readonly string Url;
        public readonly string Html;

        private SitePage(string url, string html)
        {
            Url = url;
            Html = html;
        }

        public static SitePage Open(string page)
        {
            using (var client = new WebClient())
                return new SitePage(BaseUrl + page, client.DownloadString(BaseUrl + page));
        }

        /// <summary>
        /// Picks text in the list and posts the form back with its hidden fields and the other lists'
        /// selections.
        /// </summary>
        public SitePage Change(string list, string text)
        {
            Assert.Contains(text, Options(list));
            var form = new NameValueCollection();
            foreach (Match field in Regex.Matches(Html, "<input type=\"hidden\" name=\"([^\"]*)\" id=\"[^\"]*\" value=\"([^\"]*)\""))
                form[field.Groups[1].Value] = WebUtility.HtmlDecode(field.Groups[2].Value);
            // A browser posts no disabled list.
            foreach (Match field in Regex.Matches(Html, "<select name=\"(\\w+)\"(?![^>]*disabled)"))
                form[field.Groups[1].Value] = Selected(field.Groups[1].Value);
            form[list] = text;
            form["__EVENTTARGET"] = list;
            string action = WebUtility.HtmlDecode(Regex.Match(Html, "<form [^>]*action=\"([^\"]*)\"").Groups[1].Value);
            string target = new Uri(new Uri(Url), action).ToString();
            using (var client = new WebClient())
                try
                {
                    return new SitePage(target, Encoding.UTF8.GetString(client.UploadValues(target, form)));
                }
                catch (WebException ex)
                {
                    throw new Exception(new System.IO.StreamReader(ex.Response.GetResponseStream()).ReadToEnd());
                }
        }

        public List<string> Options(string list)
        {
            string body = Regex.Match(Html, "<select name=\"" + list + "\".*?</select>", RegexOptions.Singleline).Value;
            return Matches(body, "<option(?: \\w+=\"[^\"]*\")*>([^<]*)</option>");
        }

        /// <summary>
        /// The selected item's text, or the first item's when none is marked.
        /// </summary>
        public string Selected(string list)
        {
            string body = Regex.Match(Html, "<select name=\"" + list + "\".*?</select>", RegexOptions.Singleline).Value;
            List<string> chosen = Matches(body, "<option selected=\"selected\"(?: \\w+=\"[^\"]*\")*>([^<]*)</option>");
            return chosen.Count > 0 ? chosen[0] : Options(list)[0];
        }

        /// <summary>
        /// The HTML that the control with this id draws, from its start tag to the end tag that closes it.
        /// </summary>
        public string Control(string id)
        {
            Match start = Regex.Match(Html, "<(\\w+) id=\"" + id + "\"");
            if (!start.Success) return "";
            int depth = 0;
            var tag = new Regex("<(/?)" + start.Groups[1].Value + "\\b");
            Match found = tag.Match(Html, start.Index);
            while (true)
            {
                depth += found.Groups[1].Value == "" ? 1 : -1;
                if (depth == 0) return Html.Substring(start.Index, Html.IndexOf('>', found.Index) + 1 - start.Index);
                found = found.NextMatch();
            }
        }

        /// <summary>
        /// The texts of the links that the control draws, in order.
        /// </summary>
        public List<string> Links(string id) => Matches(Control(id), "<a [^>]*>([^<]*)</a>");

        public static List<string> Matches(string html, string pattern)
        {
            var result = new List<string>();
            foreach (Match found in Regex.Matches(html, pattern))
                result.Add(WebUtility.HtmlDecode(found.Groups[found.Groups.Count - 1].Value));
            return result;
        }
    }
}

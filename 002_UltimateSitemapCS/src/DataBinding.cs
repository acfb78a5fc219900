using System;
using System.ComponentModel;
using System.Data;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;


namespace UltimateSitemapCS
{
	/// <summary>
	/// Summary description for DataBinding.
	/// </summary>
	public class DataBinding : System.Web.UI.Page
	{
		protected Karamasoft.WebControls.UltimateSitemap us;


		private void Page_Load(object sender, System.EventArgs e)
		{
			string strPath = Page.MapPath("DataBinding.aspx");
			// Drops the page file name from the mapped path by length alone and adds the XML name,
			// so the data file must sit beside the page. A path ending in \DataBinding.aspx
			// becomes one ending in \DataBinding.xml.
			strPath = strPath.Substring(0, strPath.Length - "DataBinding.aspx".Length) + "DataBinding.xml";
	
			DataSet ds = new DataSet("DataBinding");
			// The file is read on every request, postbacks included.
			ds.ReadXml(strPath);
			us.DataSource = ds;
		}

		#region Web Form Designer generated code
		override protected void OnInit(EventArgs e)
		{
			//
			// CODEGEN: This call is required by the ASP.NET Web Form Designer.
			//
			InitializeComponent();
			base.OnInit(e);
		}
		
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{    
			this.Load += new System.EventHandler(this.Page_Load);
		}
		#endregion
	}
}

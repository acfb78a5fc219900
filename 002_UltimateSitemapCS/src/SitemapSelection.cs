/*
 * Applies sitemap selection settings picked in dropdowns to us. The starting depth, node ID and
 * node URL lists exclude one another. Choosing one resets the other two to their first entry, and
 * SetStartingProperties then writes all three. The child levels dropdown is applied on its own.
 */
using System;
using System.ComponentModel;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.UI.WebControls;

namespace UltimateSitemapCS
{
	/// <summary>
	/// Summary description for SitemapSelection.
	/// </summary>
	public class SitemapSelection : System.Web.UI.Page
	{
		protected Karamasoft.WebControls.UltimateSitemap us;
		protected System.Web.UI.WebControls.DropDownList ddlChildLevelsDisplayed;
		protected System.Web.UI.WebControls.DropDownList ddlStartingDepth;
		protected System.Web.UI.WebControls.DropDownList ddlStartingNodeID;
		protected System.Web.UI.WebControls.DropDownList ddlStartingNodeUrl;

		private void Page_Load(object sender, System.EventArgs e)
		{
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
			this.ddlChildLevelsDisplayed.SelectedIndexChanged += new System.EventHandler(this.ddlChildLevelsDisplayed_SelectedIndexChanged);
			this.ddlStartingDepth.SelectedIndexChanged += new System.EventHandler(this.ddlStartingDepth_SelectedIndexChanged);
			this.ddlStartingNodeID.SelectedIndexChanged += new System.EventHandler(this.ddlStartingNodeID_SelectedIndexChanged);
			this.ddlStartingNodeUrl.SelectedIndexChanged += new System.EventHandler(this.ddlStartingNodeUrl_SelectedIndexChanged);
			this.Load += new System.EventHandler(this.Page_Load);

		}
		#endregion

		/// <summary>
		/// The text must parse as an integer, or int.Parse throws.
		/// </summary>
		private void ddlChildLevelsDisplayed_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			us.ChildLevelsDisplayed = int.Parse(ddlChildLevelsDisplayed.SelectedItem.Text);
		}

		/// <summary>
		/// Resetting the other two before SetStartingProperties stops their earlier picks from
		/// being written along with this one.
		/// </summary>
		private void ddlStartingDepth_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			ddlStartingNodeID.SelectedIndex = 0;
			ddlStartingNodeUrl.SelectedIndex = 0;
			SetStartingProperties();
		}

		private void ddlStartingNodeID_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			ddlStartingDepth.SelectedIndex = 0;
			ddlStartingNodeUrl.SelectedIndex = 0;
			SetStartingProperties();
		}

		private void ddlStartingNodeUrl_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			ddlStartingDepth.SelectedIndex = 0;
			ddlStartingNodeID.SelectedIndex = 0;
			SetStartingProperties();
		}

		/// <summary>
		/// Writes all three together. The depth text is parsed even after a reset, so the first
		/// entry of that list must also be an integer.
		/// </summary>
		private void SetStartingProperties()
		{
			us.StartingDepth = int.Parse(ddlStartingDepth.SelectedItem.Text);
			us.StartingNodeID = ddlStartingNodeID.SelectedItem.Text;
			us.StartingNodeUrl = ddlStartingNodeUrl.SelectedItem.Text;
		}

	}
}

/*
 * Keeps three node CSS class dropdowns in step and applies them to us. Changing the child, leaf or
 * parent list sets the other two to the same index, and SetNodeCssClasses then writes all three
 * texts. As a result, the three classes always come from the same position in their lists.
 * Page_Load is empty; the handlers are wired in InitializeComponent from OnInit.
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
	/// Summary description for SitemapStyle.
	/// </summary>
	public class SitemapStyle : System.Web.UI.Page
	{
		protected Karamasoft.WebControls.UltimateSitemap us;
		protected System.Web.UI.WebControls.DropDownList ddlChildNodeCssClass;
		protected System.Web.UI.WebControls.DropDownList ddlLeafNodeCssClass;
		protected System.Web.UI.WebControls.DropDownList ddlParentNodeCssClass;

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
			this.ddlChildNodeCssClass.SelectedIndexChanged += new System.EventHandler(this.ddlChildNodeCssClass_SelectedIndexChanged);
			this.ddlLeafNodeCssClass.SelectedIndexChanged += new System.EventHandler(this.ddlLeafNodeCssClass_SelectedIndexChanged);
			this.ddlParentNodeCssClass.SelectedIndexChanged += new System.EventHandler(this.ddlParentNodeCssClass_SelectedIndexChanged);
			this.Load += new System.EventHandler(this.Page_Load);

		}
		#endregion

		/// <summary>
		/// Copying the index relies on the three lists being ordered alike and being no shorter
		/// than this one; otherwise the index is out of range.
		/// </summary>
		private void ddlChildNodeCssClass_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			ddlLeafNodeCssClass.SelectedIndex = ddlChildNodeCssClass.SelectedIndex;
			ddlParentNodeCssClass.SelectedIndex = ddlChildNodeCssClass.SelectedIndex;
			SetNodeCssClasses();
		}

		private void ddlLeafNodeCssClass_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			ddlChildNodeCssClass.SelectedIndex = ddlLeafNodeCssClass.SelectedIndex;
			ddlParentNodeCssClass.SelectedIndex = ddlLeafNodeCssClass.SelectedIndex;
			SetNodeCssClasses();
		}

		private void ddlParentNodeCssClass_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			ddlChildNodeCssClass.SelectedIndex = ddlParentNodeCssClass.SelectedIndex;
			ddlLeafNodeCssClass.SelectedIndex = ddlParentNodeCssClass.SelectedIndex;
			SetNodeCssClasses();
		}

		/// <summary>
		/// Runs last in each handler, so it reads the selections after they have been aligned.
		/// </summary>
		private void SetNodeCssClasses()
		{
			us.ChildNodeCssClass = ddlChildNodeCssClass.SelectedItem.Text;
			us.LeafNodeCssClass = ddlLeafNodeCssClass.SelectedItem.Text;
			us.ParentNodeCssClass = ddlParentNodeCssClass.SelectedItem.Text;
		}
	}
}

/*
 * Applies tree display settings picked in dropdowns to us, with one SelectedIndexChanged handler
 * per dropdown wired in InitializeComponent from OnInit; Page_Load does nothing. The boolean and
 * enum dropdowns map their text straight to a property. The closed folder, open folder, leaf and
 * junction image dropdowns act as one set. Changing any of them moves the other three to the same
 * index, and SetImages then writes all four texts. So after any of those four changes, us receives
 * a matching set.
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
	/// Summary description for DisplayTree.
	/// </summary>
	public class DisplayTree : System.Web.UI.Page
	{
		protected Karamasoft.WebControls.UltimateSitemap us;
		protected System.Web.UI.WebControls.DropDownList ddlTreeDisabled;
		protected System.Web.UI.WebControls.DropDownList ddlTreeExpandAll;
		protected System.Web.UI.WebControls.DropDownList ddlTreeFolderClosedImage;
		protected System.Web.UI.WebControls.DropDownList ddlTreeFolderDisplay;
		protected System.Web.UI.WebControls.DropDownList ddlTreeFolderLeafImage;
		protected System.Web.UI.WebControls.DropDownList ddlTreeFolderOpenImage;
		protected System.Web.UI.WebControls.DropDownList ddlTreeImageCssClass;
		protected System.Web.UI.WebControls.DropDownList ddlTreeJunctionDisplay;
		protected System.Web.UI.WebControls.DropDownList ddlTreeJunctionImagePath;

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
			this.ddlTreeDisabled.SelectedIndexChanged += new System.EventHandler(this.ddlTreeDisabled_SelectedIndexChanged);
			this.ddlTreeExpandAll.SelectedIndexChanged += new System.EventHandler(this.ddlTreeExpandAll_SelectedIndexChanged);
			this.ddlTreeFolderClosedImage.SelectedIndexChanged += new System.EventHandler(this.ddlTreeFolderClosedImage_SelectedIndexChanged);
			this.ddlTreeFolderDisplay.SelectedIndexChanged += new System.EventHandler(this.ddlTreeFolderDisplay_SelectedIndexChanged);
			this.ddlTreeFolderLeafImage.SelectedIndexChanged += new System.EventHandler(this.ddlTreeFolderLeafImage_SelectedIndexChanged);
			this.ddlTreeFolderOpenImage.SelectedIndexChanged += new System.EventHandler(this.ddlTreeFolderOpenImage_SelectedIndexChanged);
			this.ddlTreeImageCssClass.SelectedIndexChanged += new System.EventHandler(this.ddlTreeImageCssClass_SelectedIndexChanged);
			this.ddlTreeJunctionDisplay.SelectedIndexChanged += new System.EventHandler(this.ddlTreeJunctionDisplay_SelectedIndexChanged);
			this.ddlTreeJunctionImagePath.SelectedIndexChanged += new System.EventHandler(this.ddlTreeJunctionImagePath_SelectedIndexChanged);
			this.Load += new System.EventHandler(this.Page_Load);

		}
		#endregion

		/// <summary>
		/// bool.Parse accepts "True" or "False" in any letter case; any other text throws.
		/// </summary>
		private void ddlTreeDisabled_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			us.TreeDisabled = bool.Parse(ddlTreeDisabled.SelectedItem.Text);

		}

		private void ddlTreeExpandAll_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			us.TreeExpandAll = bool.Parse(ddlTreeExpandAll.SelectedItem.Text);

		}

		/// <summary>
		/// Copying the index assumes all four image lists keep their entries in the same order and
		/// have at least as many items as this one; a shorter list makes the index out of range.
		/// </summary>
		private void ddlTreeFolderClosedImage_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			ddlTreeFolderLeafImage.SelectedIndex = ddlTreeFolderClosedImage.SelectedIndex;
			ddlTreeFolderOpenImage.SelectedIndex = ddlTreeFolderClosedImage.SelectedIndex;
			ddlTreeJunctionImagePath.SelectedIndex = ddlTreeFolderClosedImage.SelectedIndex;
			SetImages();
		}

		/// <summary>
		/// Only these four texts match; anything else leaves us.TreeFolderDisplay as it was.
		/// </summary>
		private void ddlTreeFolderDisplay_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			if (ddlTreeFolderDisplay.SelectedItem.Text == "ShowNoImages")
				us.TreeFolderDisplay = Karamasoft.WebControls.UltimateSitemap.TreeFolderDisplayEnum.ShowNoImages;

			else if (ddlTreeFolderDisplay.SelectedItem.Text == "ShowFolderOnly")
				us.TreeFolderDisplay = Karamasoft.WebControls.UltimateSitemap.TreeFolderDisplayEnum.ShowFolderOnly;

			else if (ddlTreeFolderDisplay.SelectedItem.Text == "ShowLeafOnly")
				us.TreeFolderDisplay = Karamasoft.WebControls.UltimateSitemap.TreeFolderDisplayEnum.ShowLeafOnly;

			else if (ddlTreeFolderDisplay.SelectedItem.Text == "ShowFolderAndLeaf")
				us.TreeFolderDisplay = Karamasoft.WebControls.UltimateSitemap.TreeFolderDisplayEnum.ShowFolderAndLeaf;
		}

		/// <summary>
		/// Same alignment as the closed image handler, led by the leaf list.
		/// </summary>
		private void ddlTreeFolderLeafImage_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			ddlTreeFolderClosedImage.SelectedIndex = ddlTreeFolderLeafImage.SelectedIndex;
			ddlTreeFolderOpenImage.SelectedIndex = ddlTreeFolderLeafImage.SelectedIndex;
			ddlTreeJunctionImagePath.SelectedIndex = ddlTreeFolderLeafImage.SelectedIndex;
			SetImages();
		}

		private void ddlTreeFolderOpenImage_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			ddlTreeFolderClosedImage.SelectedIndex = ddlTreeFolderOpenImage.SelectedIndex;
			ddlTreeFolderLeafImage.SelectedIndex = ddlTreeFolderOpenImage.SelectedIndex;
			ddlTreeJunctionImagePath.SelectedIndex = ddlTreeFolderOpenImage.SelectedIndex;
			SetImages();
		}

		/// <summary>
		/// The class name is passed on exactly as it appears in the list.
		/// </summary>
		private void ddlTreeImageCssClass_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			us.TreeImageCssClass = ddlTreeImageCssClass.SelectedItem.Text;
		}

		/// <summary>
		/// Three texts are recognised; any other text leaves the junction setting unchanged.
		/// </summary>
		private void ddlTreeJunctionDisplay_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			if (ddlTreeJunctionDisplay.SelectedItem.Text == "ShowNoImages")
				us.TreeJunctionDisplay = Karamasoft.WebControls.UltimateSitemap.TreeJunctionDisplayEnum.ShowNoImages;
			else if (ddlTreeJunctionDisplay.SelectedItem.Text == "ShowPlusMinusOnly")
				us.TreeJunctionDisplay = Karamasoft.WebControls.UltimateSitemap.TreeJunctionDisplayEnum.ShowPlusMinusOnly;
			else if (ddlTreeJunctionDisplay.SelectedItem.Text == "ShowPlusMinusWithLines")
				us.TreeJunctionDisplay = Karamasoft.WebControls.UltimateSitemap.TreeJunctionDisplayEnum.ShowPlusMinusWithLines;
		}

		/// <summary>
		/// Here the junction path list leads, and the folder and leaf lists take its index.
		/// </summary>
		private void ddlTreeJunctionImagePath_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			ddlTreeFolderClosedImage.SelectedIndex = ddlTreeJunctionImagePath.SelectedIndex;
			ddlTreeFolderLeafImage.SelectedIndex = ddlTreeJunctionImagePath.SelectedIndex;
			ddlTreeFolderOpenImage.SelectedIndex = ddlTreeJunctionImagePath.SelectedIndex;
			SetImages();
		}

		/// <summary>
		/// Reads all four lists, so every handler calls it only after copying the index; called
		/// earlier, it would write a mixed set.
		/// </summary>
		private void SetImages()
		{
			us.TreeFolderClosedImage = ddlTreeFolderClosedImage.SelectedItem.Text;
			us.TreeFolderLeafImage = ddlTreeFolderLeafImage.SelectedItem.Text;
			us.TreeFolderOpenImage = ddlTreeFolderOpenImage.SelectedItem.Text;
			us.TreeJunctionImagePath = ddlTreeJunctionImagePath.SelectedItem.Text;
		}
	}
}

/*
 * Applies table cell settings picked in dropdowns to us, with each dropdown feeding one property
 * through its own SelectedIndexChanged handler wired in InitializeComponent. The CSS class,
 * override class, height and width are passed on as the list text, unchanged. The two alignment
 * lists are matched against fixed texts and turned into enum values. No handler touches another
 * dropdown, so the settings are independent, and Page_Load applies nothing on the first load.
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
	/// Summary description for TableCellStyle.
	/// </summary>
	public class TableCellStyle : System.Web.UI.Page
	{
		protected Karamasoft.WebControls.UltimateSitemap us;
		protected System.Web.UI.WebControls.DropDownList ddlTableCellCssClass;
		protected System.Web.UI.WebControls.DropDownList ddlTableCellCssClassOverride;
		protected System.Web.UI.WebControls.DropDownList ddlTableCellHeight;
		protected System.Web.UI.WebControls.DropDownList ddlTableCellHorizontalAlign;
		protected System.Web.UI.WebControls.DropDownList ddlTableCellVerticalAlign;
		protected System.Web.UI.WebControls.DropDownList ddlTableCellWidth;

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
			this.ddlTableCellCssClass.SelectedIndexChanged += new System.EventHandler(this.ddlTableCellCssClass_SelectedIndexChanged);
			this.ddlTableCellCssClassOverride.SelectedIndexChanged += new System.EventHandler(this.ddlTableCellCssClassOverride_SelectedIndexChanged);
			this.ddlTableCellHeight.SelectedIndexChanged += new System.EventHandler(this.ddlTableCellHeight_SelectedIndexChanged);
			this.ddlTableCellHorizontalAlign.SelectedIndexChanged += new System.EventHandler(this.ddlTableCellHorizontalAlign_SelectedIndexChanged);
			this.ddlTableCellVerticalAlign.SelectedIndexChanged += new System.EventHandler(this.ddlTableCellVerticalAlign_SelectedIndexChanged);
			this.ddlTableCellWidth.SelectedIndexChanged += new System.EventHandler(this.ddlTableCellWidth_SelectedIndexChanged);
			this.Load += new System.EventHandler(this.Page_Load);

		}
		#endregion

		private void ddlTableCellCssClass_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			us.TableCellCssClass = ddlTableCellCssClass.SelectedItem.Text;
		}

		private void ddlTableCellCssClassOverride_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			us.TableCellCssClassOverride = ddlTableCellCssClassOverride.SelectedItem.Text;
		}

		/// <summary>
		/// The height text is passed on as it appears in the list, with no parsing or check.
		/// </summary>
		private void ddlTableCellHeight_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			us.TableCellHeight = ddlTableCellHeight.SelectedItem.Text;
		}

		/// <summary>
		/// Only "Left", "Center" and "Right" match, and the comparison is case-sensitive; any other
		/// text keeps the previous alignment.
		/// </summary>
		private void ddlTableCellHorizontalAlign_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			if (ddlTableCellHorizontalAlign.SelectedItem.Text == "Left")
				us.TableCellHorizontalAlign = Karamasoft.WebControls.UltimateSitemap.TableCellHorizontalAlignEnum.Left;

			else if (ddlTableCellHorizontalAlign.SelectedItem.Text == "Center")
				us.TableCellHorizontalAlign = Karamasoft.WebControls.UltimateSitemap.TableCellHorizontalAlignEnum.Center;
			
			else if (ddlTableCellHorizontalAlign.SelectedItem.Text == "Right")
				us.TableCellHorizontalAlign = Karamasoft.WebControls.UltimateSitemap.TableCellHorizontalAlignEnum.Right;
			
		}

		/// <summary>
		/// Matches "Top", "Middle" or "Bottom" exactly; anything else keeps the earlier value.
		/// </summary>
		private void ddlTableCellVerticalAlign_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			if (ddlTableCellVerticalAlign.SelectedItem.Text == "Top")
				us.TableCellVerticalAlign = Karamasoft.WebControls.UltimateSitemap.TableCellVerticalAlignEnum.Top;

			else if (ddlTableCellVerticalAlign.SelectedItem.Text == "Middle")
				us.TableCellVerticalAlign = Karamasoft.WebControls.UltimateSitemap.TableCellVerticalAlignEnum.Middle;
			
			else if (ddlTableCellVerticalAlign.SelectedItem.Text == "Bottom")
				us.TableCellVerticalAlign = Karamasoft.WebControls.UltimateSitemap.TableCellVerticalAlignEnum.Bottom;

		}

		/// <summary>
		/// Like height, width is passed on as unparsed text.
		/// </summary>
		private void ddlTableCellWidth_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			us.TableCellWidth = ddlTableCellWidth.SelectedItem.Text;
		}

	}
}

/*
 * Lets a visitor change table layout settings with dropdowns and applies each choice to us when
 * that dropdown posts a change. InitializeComponent is called from OnInit and wires one
 * SelectedIndexChanged handler to each dropdown. Page_Load is empty, so nothing is applied on the
 * first load. A change to the column or row count also rebuilds the matching per-column or per-row
 * dropdown through FillDropdown and copies its default split into us. The format handler enables
 * or disables dropdowns to suit the chosen format, and for the variable formats it locks the
 * auto-fill direction.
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
	/// Summary description for DisplayTable.
	/// </summary>
	public class DisplayTable : System.Web.UI.Page
	{
		protected Karamasoft.WebControls.UltimateSitemap us;
		protected System.Web.UI.WebControls.DropDownList ddlColumnCount;
		protected System.Web.UI.WebControls.DropDownList ddlColumnsPerRow;
		protected System.Web.UI.WebControls.DropDownList ddlRowCount;
		protected System.Web.UI.WebControls.DropDownList ddlRowsPerColumn;
		protected System.Web.UI.WebControls.DropDownList ddlTableAutoFillType;
		protected System.Web.UI.WebControls.DropDownList ddlTableFillType;
		protected System.Web.UI.WebControls.DropDownList ddlTableFormat;

		private void Page_Load(object sender, System.EventArgs e)
		{
		}

		#region Web Form Designer generated code
		/// <summary>
		/// InitializeComponent must run here to attach the change handlers and Page_Load; without
		/// it no dropdown change would reach us.
		/// </summary>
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
			this.ddlColumnCount.SelectedIndexChanged += new System.EventHandler(this.ddlColumnCount_SelectedIndexChanged);
			this.ddlColumnsPerRow.SelectedIndexChanged += new System.EventHandler(this.ddlColumnsPerRow_SelectedIndexChanged);
			this.ddlRowCount.SelectedIndexChanged += new System.EventHandler(this.ddlRowCount_SelectedIndexChanged);
			this.ddlRowsPerColumn.SelectedIndexChanged += new System.EventHandler(this.ddlRowsPerColumn_SelectedIndexChanged);
			this.ddlTableAutoFillType.SelectedIndexChanged += new System.EventHandler(this.ddlTableAutoFillType_SelectedIndexChanged);
			this.ddlTableFillType.SelectedIndexChanged += new System.EventHandler(this.ddlTableFillType_SelectedIndexChanged);
			this.ddlTableFormat.SelectedIndexChanged += new System.EventHandler(this.ddlTableFormat_SelectedIndexChanged);
			this.Load += new System.EventHandler(this.Page_Load);

		}
		#endregion

		/// <summary>
		/// Parses the chosen column count, then rebuilds ddlRowsPerColumn with one part per column
		/// and writes its default split into us.RowsPerColumn. For example, a count of 3 gives the
		/// default "2,1,1". The text must parse as an integer, or int.Parse throws.
		/// </summary>
		private void ddlColumnCount_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			us.ColumnCount = int.Parse(ddlColumnCount.SelectedItem.Text);
			us.RowsPerColumn = FillDropdown(ddlRowsPerColumn, ddlColumnCount.SelectedItem.Text);
		}

		/// <summary>
		/// The split text, such as "2,2", is passed on unparsed.
		/// </summary>
		private void ddlColumnsPerRow_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			us.ColumnsPerRow = ddlColumnsPerRow.SelectedItem.Text;

		}

		/// <summary>
		/// Mirrors the column count handler, with the row count driving the ddlColumnsPerRow split;
		/// for example, a count of 2 yields the default "2,2".
		/// </summary>
		private void ddlRowCount_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			us.RowCount = int.Parse(ddlRowCount.SelectedItem.Text);
			us.ColumnsPerRow = FillDropdown(ddlColumnsPerRow, ddlRowCount.SelectedItem.Text);

		}

		private void ddlRowsPerColumn_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			us.RowsPerColumn = ddlRowsPerColumn.SelectedItem.Text;

		}

		/// <summary>
		/// Text other than "ColumnWise" or "RowWise" leaves us.TableAutoFillType unchanged.
		/// </summary>
		private void ddlTableAutoFillType_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			if (ddlTableAutoFillType.SelectedItem.Text == "ColumnWise")
				us.TableAutoFillType = Karamasoft.WebControls.UltimateSitemap.TableAutoFillTypeEnum.ColumnWise;

			else if (ddlTableAutoFillType.SelectedItem.Text == "RowWise")
				us.TableAutoFillType = Karamasoft.WebControls.UltimateSitemap.TableAutoFillTypeEnum.RowWise;

		}

		/// <summary>
		/// ManualFill first moves both count lists to their second entry and reapplies them by
		/// hand, because setting SelectedIndex in code does not raise SelectedIndexChanged. The
		/// fill type is set last, after the counts and splits. AutoFill changes only the fill type.
		/// </summary>
		private void ddlTableFillType_SelectedIndexChanged(object sender, System.EventArgs e)
		{

			if (ddlTableFillType.SelectedItem.Text == "AutoFill")
				us.TableFillType = Karamasoft.WebControls.UltimateSitemap.TableFillTypeEnum.AutoFill;

			else if (ddlTableFillType.SelectedItem.Text == "ManualFill")
			{
				ddlColumnCount.SelectedIndex = 1;
				us.ColumnCount = int.Parse(ddlColumnCount.SelectedItem.Text);
				us.RowsPerColumn = FillDropdown(ddlRowsPerColumn, ddlColumnCount.SelectedItem.Text);

				ddlRowCount.SelectedIndex = 1;
				us.RowCount = int.Parse(ddlRowCount.SelectedItem.Text);
				us.ColumnsPerRow = FillDropdown(ddlColumnsPerRow, ddlRowCount.SelectedItem.Text);

				us.TableFillType = Karamasoft.WebControls.UltimateSitemap.TableFillTypeEnum.ManualFill;
			}

		}

		/// <summary>
		/// In each format, a fixed dimension's count dropdown is enabled and its per-row or
		/// per-column split is disabled. The variable formats force the auto-fill direction,
		/// RowWise for variable columns and ColumnWise for variable rows, in both the dropdown and
		/// us, because the selection made in code fires no handler. Unknown text changes nothing.
		/// </summary>
		private void ddlTableFormat_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			if (ddlTableFormat.SelectedItem.Text == "FixedRows_FixedColumns")
			{
				ddlColumnCount.Enabled = true;
				ddlColumnsPerRow.Enabled = false;
				ddlRowCount.Enabled = true;
				ddlRowsPerColumn.Enabled = false;
				ddlTableAutoFillType.Enabled = true;

				us.TableFormat = Karamasoft.WebControls.UltimateSitemap.TableFormatEnum.FixedRows_FixedColumns;
			}

			else if (ddlTableFormat.SelectedItem.Text == "FixedRows_VariableColumns")
			{
				ddlColumnCount.Enabled = false;
				ddlColumnsPerRow.Enabled = true;
				ddlRowCount.Enabled = true;
				ddlRowsPerColumn.Enabled = false;
				ddlTableAutoFillType.SelectedIndex = ddlTableAutoFillType.Items.IndexOf(ddlTableAutoFillType.Items.FindByText("RowWise"));
				ddlTableAutoFillType.Enabled = false;

				us.TableAutoFillType = Karamasoft.WebControls.UltimateSitemap.TableAutoFillTypeEnum.RowWise;
				us.TableFormat = Karamasoft.WebControls.UltimateSitemap.TableFormatEnum.FixedRows_VariableColumns;
			}

			else if (ddlTableFormat.SelectedItem.Text == "FixedColumns_VariableRows")
			{
				ddlColumnCount.Enabled = true;
				ddlColumnsPerRow.Enabled = false;
				ddlRowCount.Enabled = false;
				ddlRowsPerColumn.Enabled = true;
				ddlTableAutoFillType.SelectedIndex = ddlTableAutoFillType.Items.IndexOf(ddlTableAutoFillType.Items.FindByText("ColumnWise"));
				ddlTableAutoFillType.Enabled = false;

				us.TableAutoFillType = Karamasoft.WebControls.UltimateSitemap.TableAutoFillTypeEnum.ColumnWise;
				us.TableFormat = Karamasoft.WebControls.UltimateSitemap.TableFormatEnum.FixedColumns_VariableRows;
			}
		}

		/// <summary>
		/// Clears ddl, fills it with every split of 4 into perCnt positive parts and returns the
		/// selected text. For "2" the items are "1,3", "2,2" and "3,1", and index 1 is selected, so
		/// "2,2" is returned. For "3", index 2 gives "2,1,1". "1" and "4" add a single item, and a
		/// DropDownList with items but no explicit selection reports its first item. Only "1" to
		/// "4" add items.
		/// </summary>
		private string FillDropdown(System.Web.UI.WebControls.DropDownList ddl, string perCnt)
		{
			ddl.Items.Clear();
			switch (perCnt)
			{
				case "1":
					ddl.Items.Add("4");
					break;

				case "2":
					ddl.Items.Add("1,3");
					ddl.Items.Add("2,2");
					ddl.Items.Add("3,1");
					ddl.SelectedIndex = 1;
					break;

				case "3":
					ddl.Items.Add("1,1,2");
					ddl.Items.Add("1,2,1");
					ddl.Items.Add("2,1,1");
					ddl.SelectedIndex = 2;
					break;

				case "4":
					ddl.Items.Add("1,1,1,1");
					break;

			}
			return ddl.SelectedItem.Text;
		}

		
	}
}

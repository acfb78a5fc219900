
''' <summary>
''' Lets a user restyle the sitemap control's table through drop-down lists. Each list's
''' SelectedIndexChanged handler reads the selected item's text and writes it to one matching table
''' property on us. Numeric lists are converted with CType to Integer, colour lists with
''' Color.FromName, height and width pass through as text, and alignment maps three fixed strings to
''' enum values. A handler runs on a postback only when its own list's selection changed, so one
''' change touches just one property, and Page_Load does nothing.
''' </summary>
Public Class TableStyle
	Inherits System.Web.UI.Page
	
#Region " Web Form Designer Generated Code "
	
	'This call is required by the Web Form Designer.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		
	End Sub
	
	''' <summary>
	''' The single sitemap control that every handler below writes its table setting to.
	''' </summary>
	Protected WithEvents us As Karamasoft.WebControls.UltimateSitemap
	Protected WithEvents ddlTableBorder As System.Web.UI.WebControls.DropDownList
	Protected WithEvents ddlTableBorderColor As System.Web.UI.WebControls.DropDownList
	Protected WithEvents ddlTableBorderColorDark As System.Web.UI.WebControls.DropDownList
	Protected WithEvents ddlTableCellPadding As System.Web.UI.WebControls.DropDownList
	Protected WithEvents ddlTableCellSpacing As System.Web.UI.WebControls.DropDownList
	Protected WithEvents ddlTableHeight As System.Web.UI.WebControls.DropDownList
	Protected WithEvents ddlTableHorizontalAlign As System.Web.UI.WebControls.DropDownList
	Protected WithEvents ddlTableWidth As System.Web.UI.WebControls.DropDownList
	Protected WithEvents ddlTableBorderColorLight As System.Web.UI.WebControls.DropDownList
	
	Private designerPlaceholderDeclaration As System.Object
	
	Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
		'CODEGEN: This method call is required by the Web Form Designer
		'Do not modify it using the code editor.
		InitializeComponent()
	End Sub
	
#End Region
	
	Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
	End Sub
	
       Private Sub ddlTableBorder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTableBorder.SelectedIndexChanged
           ' Text such as "3" becomes 3. Text that cannot be read as a number throws an
           ' InvalidCastException.
           Me.us.TableBorder = CType(Me.ddlTableBorder.SelectedItem.Text, Integer)
       End Sub

	Private Sub ddlTableBorderColor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTableBorderColor.SelectedIndexChanged
           ' A known name such as "Red" gives that colour. An unknown name gives a colour carrying
           ' that name with all ARGB parts zero, rather than throwing.
           Me.us.TableBorderColor = System.Drawing.Color.FromName(Me.ddlTableBorderColor.SelectedItem.Text)
       End Sub
	
	Private Sub ddlTableBorderColorDark_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTableBorderColorDark.SelectedIndexChanged
           Me.us.TableBorderColorDark = System.Drawing.Color.FromName(Me.ddlTableBorderColorDark.SelectedItem.Text)
       End Sub
	
	Private Sub ddlTableBorderColorLight_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTableBorderColorLight.SelectedIndexChanged
           Me.us.TableBorderColorLight = System.Drawing.Color.FromName(Me.ddlTableBorderColorLight.SelectedItem.Text)
       End Sub
	
	Private Sub ddlTableCellPadding_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTableCellPadding.SelectedIndexChanged
           ' Converted the same way as the border width, so non-numeric item text throws.
           Me.us.TableCellPadding = CType(Me.ddlTableCellPadding.SelectedItem.Text, Integer)
       End Sub
	
	Private Sub ddlTableCellSpacing_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTableCellSpacing.SelectedIndexChanged
           ' Same numeric conversion as cell padding.
           Me.us.TableCellSpacing = CType(Me.ddlTableCellSpacing.SelectedItem.Text, Integer)
       End Sub
	
	Private Sub ddlTableHeight_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTableHeight.SelectedIndexChanged
           ' The item text is assigned without parsing here, so any unit in it reaches the
           ' property unchanged.
           Me.us.TableHeight = Me.ddlTableHeight.SelectedItem.Text
       End Sub
	
	Private Sub ddlTableHorizontalAlign_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTableHorizontalAlign.SelectedIndexChanged
           ' Only these three strings are mapped; any other text leaves TableHorizontalAlign as it
           ' was.
           If Me.ddlTableHorizontalAlign.SelectedItem.Text = "Left" Then
               Me.us.TableHorizontalAlign = Karamasoft.WebControls.UltimateSitemap.TableCellHorizontalAlignEnum.Left
           ElseIf Me.ddlTableHorizontalAlign.SelectedItem.Text = "Center" Then
               Me.us.TableHorizontalAlign = Karamasoft.WebControls.UltimateSitemap.TableCellHorizontalAlignEnum.Center
           ElseIf Me.ddlTableHorizontalAlign.SelectedItem.Text = "Right" Then
               Me.us.TableHorizontalAlign = Karamasoft.WebControls.UltimateSitemap.TableCellHorizontalAlignEnum.Right
           End If
       End Sub
	
	Private Sub ddlTableWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTableWidth.SelectedIndexChanged
           ' Like the height, the width text is passed on as is.
           Me.us.TableWidth = Me.ddlTableWidth.SelectedItem.Text
       End Sub
End Class

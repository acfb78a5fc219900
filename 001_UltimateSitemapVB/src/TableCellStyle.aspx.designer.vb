Option Strict On
Option Explicit On

Partial Public Class TableCellStyle

    '''<summary>
    '''us control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents us As Karamasoft.WebControls.UltimateSitemap

    '''<summary>
    '''ddlTableCellHorizontalAlign control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlTableCellHorizontalAlign As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlTableCellVerticalAlign control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlTableCellVerticalAlign As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlTableCellCssClass control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlTableCellCssClass As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlTableCellCssClassOverride control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlTableCellCssClassOverride As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlTableCellHeight control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlTableCellHeight As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlTableCellWidth control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlTableCellWidth As Global.System.Web.UI.WebControls.DropDownList
End Class

Option Strict On
Option Explicit On

Partial Public Class TableSeparator

    '''<summary>
    '''us control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents us As Karamasoft.WebControls.UltimateSitemap

    '''<summary>
    '''ddlHorizontalSeparatorColor control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlHorizontalSeparatorColor As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlHorizontalSeparatorHeight control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlHorizontalSeparatorHeight As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlHorizontalSeparatorSpacing control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlHorizontalSeparatorSpacing As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlSeparatorSpacingColor control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlSeparatorSpacingColor As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlVerticalSeparatorColor control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlVerticalSeparatorColor As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlVerticalSeparatorSpacing control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlVerticalSeparatorSpacing As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlVerticalSeparatorWidth control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlVerticalSeparatorWidth As Global.System.Web.UI.WebControls.DropDownList
End Class

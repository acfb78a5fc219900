Option Strict On
Option Explicit On


''' <summary>
''' DisplayTree class.
''' </summary>
''' <remarks>
''' Auto-generated class.
''' </remarks>
Partial Public Class DisplayTree

    '''<summary>
    '''ddlTreeJunctionDisplay control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlTreeJunctionDisplay As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlTreeJunctionImagePath control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlTreeJunctionImagePath As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlTreeImageCssClass control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlTreeImageCssClass As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlTreeFolderDisplay control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlTreeFolderDisplay As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlTreeFolderOpenImage control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlTreeFolderOpenImage As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlTreeDisabled control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlTreeDisabled As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''us control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents us As Global.Karamasoft.WebControls.UltimateSitemap

    '''<summary>
    '''ddlTreeFolderLeafImage control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlTreeFolderLeafImage As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlTreeExpandAll control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlTreeExpandAll As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlTreeFolderClosedImage control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlTreeFolderClosedImage As Global.System.Web.UI.WebControls.DropDownList
End Class

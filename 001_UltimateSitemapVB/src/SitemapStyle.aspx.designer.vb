Option Strict On
Option Explicit On


''' <summary>
''' SitemapStyle class.
''' </summary>
''' <remarks>
''' Auto-generated class.
''' </remarks>
Partial Public Class SitemapStyle

    '''<summary>
    '''us control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents us As Global.Karamasoft.WebControls.UltimateSitemap

    '''<summary>
    '''ddlChildNodeCssClass control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlChildNodeCssClass As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlLeafNodeCssClass control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlLeafNodeCssClass As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlParentNodeCssClass control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlParentNodeCssClass As Global.System.Web.UI.WebControls.DropDownList
End Class

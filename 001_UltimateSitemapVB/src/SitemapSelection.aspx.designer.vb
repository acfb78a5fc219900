Option Strict On
Option Explicit On


''' <summary>
''' SitemapSelection class.
''' </summary>
''' <remarks>
''' Auto-generated class.
''' </remarks>
Partial Public Class SitemapSelection

    '''<summary>
    '''us control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents us As Global.Karamasoft.WebControls.UltimateSitemap

    '''<summary>
    '''ddlStartingNodeID control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlStartingNodeID As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlStartingNodeUrl control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlStartingNodeUrl As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlStartingDepth control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlStartingDepth As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''ddlChildLevelsDisplayed control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ddlChildLevelsDisplayed As Global.System.Web.UI.WebControls.DropDownList
End Class

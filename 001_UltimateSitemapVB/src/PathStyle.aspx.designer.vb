Option Strict On
Option Explicit On


Partial Public Class PathStyle

    '''<summary>
    '''usp1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents usp1 As Global.Karamasoft.WebControls.UltimateSitemapPath

    '''<summary>
    '''usp2 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents usp2 As Global.Karamasoft.WebControls.UltimateSitemapPath

    '''<summary>
    '''usp3 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents usp3 As Global.Karamasoft.WebControls.UltimateSitemapPath

    '''<summary>
    '''usp4 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents usp4 As Global.Karamasoft.WebControls.UltimateSitemapPath

    '''<summary>
    '''usp5 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents usp5 As Global.Karamasoft.WebControls.UltimateSitemapPath

    '''<summary>
    '''usp6 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents usp6 As Global.Karamasoft.WebControls.UltimateSitemapPath

    '''<summary>
    '''usp7 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents usp7 As Global.Karamasoft.WebControls.UltimateSitemapPath

    '''<summary>
    '''usp8 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents usp8 As Global.Karamasoft.WebControls.UltimateSitemapPath
End Class

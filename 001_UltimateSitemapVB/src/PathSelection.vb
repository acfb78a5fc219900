''' <summary>
''' Each drop-down changes how the path control finds the current node and which nodes it shows.
''' </summary>
Public Class PathSelection
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Protected WithEvents usp As Karamasoft.WebControls.UltimateSitemapPath
    Protected WithEvents us As Karamasoft.WebControls.UltimateSitemap

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Put user code to initialize the page here
    End Sub


    Protected WithEvents ddlPathElements As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlNodeMatch As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlCurrentNodeID As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlParentLevelsDisplayed As System.Web.UI.WebControls.DropDownList

    Private Sub ddlCurrentNodeID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlCurrentNodeID.SelectedIndexChanged
        ' Sets the ID whatever the matching mode is. It only takes effect once NodeMatch is ID.
        usp.CurrentNodeID = ddlCurrentNodeID.SelectedItem.Text
    End Sub

    Private Sub ddlNodeMatch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlNodeMatch.SelectedIndexChanged
        ' Only the exact texts "PathAndQuery" and "AbsolutePath" are checked. Any other text falls
        ' through to ID matching.
        If ddlNodeMatch.SelectedItem.Text = "PathAndQuery" Then
            usp.NodeMatch = Karamasoft.WebControls.UltimateSitemapPath.NodeMatchType.PathAndQuery
        ElseIf ddlNodeMatch.SelectedItem.Text = "AbsolutePath" Then
            usp.NodeMatch = Karamasoft.WebControls.UltimateSitemapPath.NodeMatchType.AbsolutePath
        Else 'ID
            ' Copies the current ID list selection first. Otherwise ID matching would have no ID
            ' when only the match list changed on this post.
            usp.CurrentNodeID = ddlCurrentNodeID.SelectedItem.Text
            usp.NodeMatch = Karamasoft.WebControls.UltimateSitemapPath.NodeMatchType.ID
        End If
    End Sub

    Private Sub ddlParentLevelsDisplayed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlParentLevelsDisplayed.SelectedIndexChanged
        ' CType to Int32 throws on text that is not numeric. Decimal text is rounded to even, so
        ' "2.5" gives 2.
        usp.ParentLevelsDisplayed = CType(ddlParentLevelsDisplayed.SelectedItem.Text, Int32)
    End Sub

    Private Sub ddlPathElements_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlPathElements.SelectedIndexChanged
        ' Any text other than "Parents" shows the current node as well as its parents.
        If ddlPathElements.SelectedItem.Text = "Parents" Then
            usp.PathElements = Karamasoft.WebControls.UltimateSitemapPath.PathElementsType.Parents
        Else
            usp.PathElements = Karamasoft.WebControls.UltimateSitemapPath.PathElementsType.CurrentNodeAndParents
        End If
    End Sub

End Class

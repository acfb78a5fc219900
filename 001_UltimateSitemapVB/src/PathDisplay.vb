''' <summary>
''' Lets a user change how the sitemap path control usp renders by picking values from eight
''' drop-down lists. Each list raises SelectedIndexChanged, and its handler copies the selected
''' item's text straight onto one usp property, so the item text must be something that property
''' accepts. Page_Load sets nothing, so usp starts from its declared settings, and on a given
''' request only the lists whose selection changed update their properties. No handler reads state
''' left by another, so the order they run in does not matter.
''' </summary>
Public Class PathDisplay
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

    ''' <summary>
    ''' usp is the only control the handlers change; us is declared here but never used in this
    ''' class.
    ''' </summary>
    Protected WithEvents usp As Karamasoft.WebControls.UltimateSitemapPath
    Protected WithEvents us As Karamasoft.WebControls.UltimateSitemap

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Put user code to initialize the page here
    End Sub


    ''' <summary>
    ''' The handlers read each item's Text, not its Value, so renaming an item's text changes the
    ''' setting it applies.
    ''' </summary>
    Protected WithEvents ddlCurrentNodeCssClass As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlNodeCssClass As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlPathDirection As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlPathSeparator As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlPathSeparatorCssClass As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlRenderCurrentNodeAsLink As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlRenderNodesAsLinks As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlRootNodeCssClass As System.Web.UI.WebControls.DropDownList

    Private Sub ddlCurrentNodeCssClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlCurrentNodeCssClass.SelectedIndexChanged
        ' The item text becomes the class name unchanged, so it must be the exact class name, with
        ' no extra spaces.
        usp.CurrentNodeCssClass = ddlCurrentNodeCssClass.SelectedItem.Text
    End Sub

    Private Sub ddlNodeCssClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlNodeCssClass.SelectedIndexChanged
        usp.NodeCssClass = ddlNodeCssClass.SelectedItem.Text
    End Sub

    Private Sub ddlPathDirection_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlPathDirection.SelectedIndexChanged
        ' Any text other than "RootToCurrent" falls to the Else branch and selects CurrentToRoot.
        If ddlPathDirection.SelectedItem.Text = "RootToCurrent" Then
            usp.PathDirection = Karamasoft.WebControls.UltimateSitemapPath.PathDirectionType.RootToCurrent
        Else
            usp.PathDirection = Karamasoft.WebControls.UltimateSitemapPath.PathDirectionType.CurrentToRoot
        End If
    End Sub

    Private Sub ddlPathSeparator_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlPathSeparator.SelectedIndexChanged
        usp.PathSeparator = ddlPathSeparator.SelectedItem.Text
    End Sub

    Private Sub ddlPathSeparatorCssClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlPathSeparatorCssClass.SelectedIndexChanged
        usp.PathSeparatorCssClass = ddlPathSeparatorCssClass.SelectedItem.Text
    End Sub

    Private Sub ddlRenderCurrentNodeAsLink_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlRenderCurrentNodeAsLink.SelectedIndexChanged
        ' CType from String to Boolean accepts "True" or "False" and numeric text, so "0" gives
        ' False and "1" gives True; any other text raises InvalidCastException.
        usp.RenderCurrentNodeAsLink = CType(ddlRenderCurrentNodeAsLink.SelectedItem.Text, Boolean)
    End Sub

    Private Sub ddlRenderNodesAsLinks_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlRenderNodesAsLinks.SelectedIndexChanged
        ' This uses the same String to Boolean conversion as RenderCurrentNodeAsLink, so the same
        ' item texts work here.
        usp.RenderNodesAsLinks = CType(ddlRenderNodesAsLinks.SelectedItem.Text, Boolean)
    End Sub

    Private Sub ddlRootNodeCssClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlRootNodeCssClass.SelectedIndexChanged
        usp.RootNodeCssClass = ddlRootNodeCssClass.SelectedItem.Text
    End Sub

End Class

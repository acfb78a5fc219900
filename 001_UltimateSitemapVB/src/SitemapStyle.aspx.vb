Public Class SitemapStyle
	Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

	'This call is required by the Web Form Designer.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

	End Sub

	'Placeholder declaration used by the Web Form Designer.
	Private designerPlaceholderDeclaration As System.Object

	Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
		'CODEGEN: This method call is required by the Web Form Designer
		'Do not modify it using the code editor.
		InitializeComponent()
	End Sub

#End Region

	Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		'Put user code to initialize the page here
	End Sub

	Private Sub ddlChildNodeCssClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlChildNodeCssClass.SelectedIndexChanged
		' The three class lists move together by index, so their items must be in the same order
		' and no list can be shorter. Setting SelectedIndex in code does not raise
		' SelectedIndexChanged, so the handlers never call each other.
		ddlLeafNodeCssClass.SelectedIndex = ddlChildNodeCssClass.SelectedIndex
		ddlParentNodeCssClass.SelectedIndex = ddlChildNodeCssClass.SelectedIndex
		SetNodeCssClasses()
	End Sub

	Private Sub ddlLeafNodeCssClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlLeafNodeCssClass.SelectedIndexChanged
		ddlChildNodeCssClass.SelectedIndex = ddlLeafNodeCssClass.SelectedIndex
		ddlParentNodeCssClass.SelectedIndex = ddlLeafNodeCssClass.SelectedIndex
		SetNodeCssClasses()
	End Sub

	Private Sub ddlParentNodeCssClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlParentNodeCssClass.SelectedIndexChanged
		ddlChildNodeCssClass.SelectedIndex = ddlParentNodeCssClass.SelectedIndex
		ddlLeafNodeCssClass.SelectedIndex = ddlParentNodeCssClass.SelectedIndex
		SetNodeCssClasses()
	End Sub

	''' <summary>
	''' All three classes are copied on every change, so parent, child and leaf nodes always get
	''' classes from the same row.
	''' </summary>
	Private Sub SetNodeCssClasses()
		us.ChildNodeCssClass = ddlChildNodeCssClass.SelectedItem.Text
		us.LeafNodeCssClass = ddlLeafNodeCssClass.SelectedItem.Text
		us.ParentNodeCssClass = ddlParentNodeCssClass.SelectedItem.Text
	End Sub

End Class

Public Class SitemapSelection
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

	Private Sub ddlChildLevelsDisplayed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlChildLevelsDisplayed.SelectedIndexChanged
		' The item text must parse as an Integer, or CType throws InvalidCastException.
		us.ChildLevelsDisplayed = CType(ddlChildLevelsDisplayed.SelectedItem.Text, Integer)
	End Sub

	Private Sub ddlStartingDepth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlStartingDepth.SelectedIndexChanged
		' Choosing any one start setting resets the other two lists to their first item. All three
		' are then copied to us together.
		ddlStartingNodeID.SelectedIndex = 0
		ddlStartingNodeUrl.SelectedIndex = 0
		SetStartingProperties()
	End Sub

	Private Sub ddlStartingNodeID_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlStartingNodeID.SelectedIndexChanged
		ddlStartingDepth.SelectedIndex = 0
		ddlStartingNodeUrl.SelectedIndex = 0
		SetStartingProperties()
	End Sub

	Private Sub ddlStartingNodeUrl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlStartingNodeUrl.SelectedIndexChanged
		ddlStartingDepth.SelectedIndex = 0
		ddlStartingNodeID.SelectedIndex = 0
		SetStartingProperties()
	End Sub

	Private Sub SetStartingProperties()
		' Every depth item, including the first one that the other handlers select, must parse as
		' an Integer, or CType throws InvalidCastException.
		us.StartingDepth = CType(ddlStartingDepth.SelectedItem.Text, Integer)
		us.StartingNodeID = ddlStartingNodeID.SelectedItem.Text
		us.StartingNodeUrl = ddlStartingNodeUrl.SelectedItem.Text
	End Sub

End Class

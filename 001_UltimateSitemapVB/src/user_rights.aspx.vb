
''' <summary>
''' Picks the current user so the sitemap shows only the entries that user may see.
''' </summary>
Public Class UserRights
	Inherits System.Web.UI.Page
	
#Region " Web Form Designer Generated Code "
	
	'This call is required by the Web Form Designer.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		
	End Sub
	
	Protected WithEvents ddlCurrentUser As System.Web.UI.WebControls.DropDownList
	Protected WithEvents us As Karamasoft.WebControls.UltimateSitemap
	Protected WithEvents ddlCurrentUserSessionVar As System.Web.UI.WebControls.DropDownList
	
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
	
	Private Sub ddlCurrentUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlCurrentUser.SelectedIndexChanged
		' The item text itself is the user name passed to the control. Renaming a list entry
		' changes which user's rights apply.
		us.CurrentUser = Me.ddlCurrentUser.SelectedItem.Text
	End Sub
End Class

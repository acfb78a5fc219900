
''' <summary>
''' Shows us with settings from its markup only. Page_Load adds nothing, so no code here changes
''' the control.
''' </summary>
Public Class FedEx
	Inherits System.Web.UI.Page
	
#Region " Web Form Designer Generated Code "
	
	'This call is required by the Web Form Designer.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		
	End Sub
	
	Protected WithEvents us As Karamasoft.WebControls.UltimateSitemap
	
	Private designerPlaceholderDeclaration As System.Object
	
	Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
		'CODEGEN: This method call is required by the Web Form Designer
		'Do not modify it using the code editor.
		InitializeComponent()
	End Sub
	
#End Region
	
	Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
	End Sub
	
End Class

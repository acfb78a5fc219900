
''' <summary>
''' Lets the query string decide whether the whole tree of us is expanded.
''' </summary>
Public Class Siemens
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
		Dim expandAll As String = Request.QueryString.Item("TreeExpandAll")
		' Only the exact texts "True" and "False" change the setting. A missing or other value
		' keeps the markup setting.
		If expandAll = "True" Then
			us.TreeExpandAll = True
		ElseIf expandAll = "False" Then
			us.TreeExpandAll = False
		End If
	End Sub
End Class

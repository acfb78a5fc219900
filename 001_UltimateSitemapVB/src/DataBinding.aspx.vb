Imports System.Data

Public Class SitemapDataBinding
  Inherits System.Web.UI.Page
  Protected WithEvents us As Karamasoft.WebControls.UltimateSitemap

#Region " Web Form Designer Generated Code "

  'This call is required by the Web Form Designer.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

  End Sub

  Private designerPlaceholderDeclaration As System.Object

  Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
    'CODEGEN: This method call is required by the Web Form Designer
    'Do not modify it using the code editor.
    InitializeComponent()
  End Sub

#End Region

  Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    'Put user code to initialize the page here
    Dim xmlPath As String = Page.MapPath("DataBinding.aspx")
    xmlPath = xmlPath.Substring(0, xmlPath.Length - "DataBinding.aspx".Length) + "databinding.xml"
    Dim ds As New DataSet("DataBinding")
    ' Runs on every request, postbacks included.
    ds.ReadXml(xmlPath)
    us.DataSource = ds

  End Sub

End Class

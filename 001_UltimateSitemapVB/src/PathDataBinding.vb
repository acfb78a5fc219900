Public Class PathDataBinding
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
        ' Put user code to initialize the page here
        Dim file As String
        file = Me.Page.MapPath("DataBinding.aspx")
        ' Cuts the page name off its mapped path to keep the folder, so the XML file must sit
        ' beside the page. For example, ...\samples\DataBinding.aspx becomes
        ' ...\samples\databinding.xml.
        file = file.Substring(0, file.Length - "DataBinding.aspx".Length) + "databinding.xml"
        ' read the xml file
        Dim ds As DataSet
        ds = New DataSet("DataBinding")
        ' ReadXml throws if the file is missing or is not well-formed XML, which fails the whole
        ' page load.
        ds.ReadXml(file)
        ' bind the xml file into the UltimateSitemapPath
        usp.DataSource = ds
    End Sub


End Class

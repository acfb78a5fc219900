' Replaces the missing web-control library: the part that the sitemap and path controls share,
' which reads the sitemap from DataSource or from the XML file that XmlFile names.

''' <summary>
''' Base of the sitemap and path controls. Every property but DataSource lives in ViewState, so a
''' value that a handler sets lasts across postbacks.
''' </summary>
Public MustInherit Class SitemapControl
    Inherits Control

    Private _dataSource As DataSet

    ''' <summary>
    ''' The sitemap bound in code; its first table holds one row a node. Not kept across requests.
    ''' </summary>
    Public Property DataSource() As DataSet
        Get
            Return _dataSource
        End Get
        Set(ByVal value As DataSet)
            _dataSource = value
        End Set
    End Property

    ''' <summary>
    ''' The XML file read when DataSource is not set, as a path relative to the page.
    ''' </summary>
    Public Property XmlFile() As String
        Get
            Return GetValue("XmlFile", "")
        End Get
        Set(ByVal value As String)
            ViewState("XmlFile") = value
        End Set
    End Property

    Protected Function GetValue(Of T)(ByVal name As String, ByVal defaultValue As T) As T
        Dim value As Object = ViewState(name)
        If value Is Nothing Then Return defaultValue
        Return CType(value, T)
    End Function

    ''' <summary>
    ''' The nodes in display order, each joined to its parent and its children.
    ''' </summary>
    Friend Function LoadNodes() As List(Of SitemapNode)
        Dim nodes As New List(Of SitemapNode)
        Dim ds As DataSet = DataSource
        If ds Is Nothing Then
            If XmlFile = "" Then Return nodes
            ds = New DataSet()
            ds.ReadXml(Page.MapPath(XmlFile))
        End If
        If ds.Tables.Count = 0 Then Return nodes
        Dim byID As New Dictionary(Of String, SitemapNode)
        For Each row As DataRow In ds.Tables(0).Rows
            Dim node As New SitemapNode(Field(row, "ID"), Field(row, "ParentID"), Field(row, "Text"), Field(row, "Url"), Field(row, "Users"))
            nodes.Add(node)
            If Not byID.ContainsKey(node.ID) Then byID.Add(node.ID, node)
        Next
        For Each node As SitemapNode In nodes
            If node.ParentID <> "" AndAlso byID.ContainsKey(node.ParentID) Then
                node.Parent = byID(node.ParentID)
                node.Parent.Children.Add(node)
            End If
        Next
        Return nodes
    End Function

    Private Shared Function Field(ByVal row As DataRow, ByVal column As String) As String
        If Not row.Table.Columns.Contains(column) OrElse row.IsNull(column) Then Return ""
        Return Convert.ToString(row(column))
    End Function

    ''' <summary>
    ''' An attribute with its value encoded, or nothing when the value is empty.
    ''' </summary>
    Friend Shared Function TextAttribute(ByVal name As String, ByVal value As String) As String
        If value = "" Then Return ""
        Return " " & name & "=""" & HttpUtility.HtmlAttributeEncode(value) & """"
    End Function

    ''' <summary>
    ''' An element holding text, with its class attribute when the class is not empty.
    ''' </summary>
    Friend Shared Function Element(ByVal tag As String, ByVal cssClass As String, ByVal attributes As String, ByVal html As String) As String
        Return "<" & tag & TextAttribute("class", cssClass) & attributes & ">" & html & "</" & tag & ">"
    End Function

    ''' <summary>
    ''' A node as a link to its Url, or as plain text when it has none or is not to be a link.
    ''' </summary>
    Friend Shared Function NodeHtml(ByVal node As SitemapNode, ByVal cssClass As String, ByVal asLink As Boolean) As String
        If asLink AndAlso node.Url <> "" Then
            Return Element("a", cssClass, TextAttribute("href", node.Url), HttpUtility.HtmlEncode(node.Text))
        End If
        Return Element("span", cssClass, "", HttpUtility.HtmlEncode(node.Text))
    End Function

End Class

''' <summary>
''' One node of a sitemap: a row of its table.
''' </summary>
Friend Class SitemapNode
    Public ReadOnly ID, ParentID, Text, Url, Users As String
    Public Parent As SitemapNode
    Public ReadOnly Children As New List(Of SitemapNode)

    Public Sub New(ByVal id As String, ByVal parentID As String, ByVal text As String, ByVal url As String, ByVal users As String)
        Me.ID = id
        Me.ParentID = parentID
        Me.Text = text
        Me.Url = url
        Me.Users = users
    End Sub

    ''' <summary>
    ''' Top nodes are depth 0.
    ''' </summary>
    Public ReadOnly Property Depth() As Integer
        Get
            If Parent Is Nothing Then Return 0
            Return Parent.Depth + 1
        End Get
    End Property

    ''' <summary>
    ''' A node without Users is for everybody; else only for the users it names, case ignored.
    ''' </summary>
    Public Function IsAllowed(ByVal user As String) As Boolean
        If Users = "" Then Return True
        For Each name As String In Users.Split(","c)
            If String.Equals(name.Trim(), user, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function
End Class

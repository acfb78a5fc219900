' Replaces the missing web-control library: the path control, which draws the path from the top
' of a sitemap down to its current node.

''' <summary>
''' Finds the current node by NodeMatch and draws it with its ancestors, joined by PathSeparator.
''' </summary>
Public Class UltimateSitemapPath
    Inherits SitemapControl

    Public Enum NodeMatchType
        PathAndQuery
        AbsolutePath
        ID
    End Enum

    Public Enum PathElementsType
        CurrentNodeAndParents
        Parents
    End Enum

    Public Enum PathDirectionType
        RootToCurrent
        CurrentToRoot
    End Enum

    Public Property NodeMatch() As NodeMatchType
        Get
            Return GetValue("NodeMatch", NodeMatchType.PathAndQuery)
        End Get
        Set(ByVal value As NodeMatchType)
            ViewState("NodeMatch") = value
        End Set
    End Property

    Public Property CurrentNodeID() As String
        Get
            Return GetValue("CurrentNodeID", "")
        End Get
        Set(ByVal value As String)
            ViewState("CurrentNodeID") = value
        End Set
    End Property

    Public Property ParentLevelsDisplayed() As Integer
        Get
            Return GetValue("ParentLevelsDisplayed", -1)
        End Get
        Set(ByVal value As Integer)
            ViewState("ParentLevelsDisplayed") = value
        End Set
    End Property

    Public Property PathElements() As PathElementsType
        Get
            Return GetValue("PathElements", PathElementsType.CurrentNodeAndParents)
        End Get
        Set(ByVal value As PathElementsType)
            ViewState("PathElements") = value
        End Set
    End Property

    Public Property PathDirection() As PathDirectionType
        Get
            Return GetValue("PathDirection", PathDirectionType.RootToCurrent)
        End Get
        Set(ByVal value As PathDirectionType)
            ViewState("PathDirection") = value
        End Set
    End Property

    Public Property PathSeparator() As String
        Get
            Return GetValue("PathSeparator", " > ")
        End Get
        Set(ByVal value As String)
            ViewState("PathSeparator") = value
        End Set
    End Property

    Public Property PathSeparatorCssClass() As String
        Get
            Return GetValue("PathSeparatorCssClass", "")
        End Get
        Set(ByVal value As String)
            ViewState("PathSeparatorCssClass") = value
        End Set
    End Property

    Public Property RootNodeCssClass() As String
        Get
            Return GetValue("RootNodeCssClass", "")
        End Get
        Set(ByVal value As String)
            ViewState("RootNodeCssClass") = value
        End Set
    End Property

    Public Property NodeCssClass() As String
        Get
            Return GetValue("NodeCssClass", "")
        End Get
        Set(ByVal value As String)
            ViewState("NodeCssClass") = value
        End Set
    End Property

    Public Property CurrentNodeCssClass() As String
        Get
            Return GetValue("CurrentNodeCssClass", "")
        End Get
        Set(ByVal value As String)
            ViewState("CurrentNodeCssClass") = value
        End Set
    End Property

    Public Property RenderNodesAsLinks() As Boolean
        Get
            Return GetValue("RenderNodesAsLinks", True)
        End Get
        Set(ByVal value As Boolean)
            ViewState("RenderNodesAsLinks") = value
        End Set
    End Property

    Public Property RenderCurrentNodeAsLink() As Boolean
        Get
            Return GetValue("RenderCurrentNodeAsLink", False)
        End Get
        Set(ByVal value As Boolean)
            ViewState("RenderCurrentNodeAsLink") = value
        End Set
    End Property

    ''' <summary>
    ''' The node whose ID is CurrentNodeID, or whose Url, resolved against the page, is the
    ''' request's path and query (or path alone), case ignored; Nothing when none is.
    ''' </summary>
    Private Function FindCurrentNode(ByVal nodes As List(Of SitemapNode)) As SitemapNode
        If NodeMatch = NodeMatchType.ID Then Return nodes.Find(Function(n) n.ID = CurrentNodeID)
        Dim request As Uri = Page.Request.Url
        For Each node As SitemapNode In nodes
            If node.Url <> "" Then
                Dim url As New Uri(request, node.Url)
                If NodeMatch = NodeMatchType.PathAndQuery Then
                    If String.Equals(url.PathAndQuery, request.PathAndQuery, StringComparison.OrdinalIgnoreCase) Then Return node
                ElseIf String.Equals(url.AbsolutePath, request.AbsolutePath, StringComparison.OrdinalIgnoreCase) Then
                    Return node
                End If
            End If
        Next
        Return Nothing
    End Function

    Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        Dim current As SitemapNode = FindCurrentNode(LoadNodes())
        If current Is Nothing Then Return
        Dim path As New List(Of SitemapNode)
        Dim parent As SitemapNode = current.Parent
        While parent IsNot Nothing AndAlso (ParentLevelsDisplayed < 0 OrElse path.Count < ParentLevelsDisplayed)
            path.Insert(0, parent)
            parent = parent.Parent
        End While
        If PathElements = PathElementsType.CurrentNodeAndParents Then path.Add(current)
        If PathDirection = PathDirectionType.CurrentToRoot Then path.Reverse()
        Dim html As New StringBuilder
        For Each node As SitemapNode In path
            If html.Length > 0 Then html.Append(Element("span", PathSeparatorCssClass, "", HttpUtility.HtmlEncode(PathSeparator)))
            If node Is current Then
                html.Append(NodeHtml(node, CurrentNodeCssClass, RenderCurrentNodeAsLink))
            Else
                html.Append(NodeHtml(node, If(node.Parent Is Nothing, RootNodeCssClass, NodeCssClass), RenderNodesAsLinks))
            End If
        Next
        writer.Write("<span id=""" & ClientID & """>" & html.ToString() & "</span>")
    End Sub

End Class

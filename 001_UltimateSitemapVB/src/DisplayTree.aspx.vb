''' <summary>
''' Handles postbacks from dropdown lists by copying each selected item's text onto a matching
''' property of us. Boolean options are converted from the item text, enum options are chosen by
''' comparing the text with each member name, and the CSS class text is copied as it is. The four
''' image lists move together: changing any one sets the other three to its index, and then
''' SetImages writes all four texts. Page_Load does nothing, so us changes only when one of these
''' change events fires.
''' </summary>
Public Class DisplayTree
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

	Private Sub ddlTreeDisabled_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTreeDisabled.SelectedIndexChanged
		' The item text must convert to Boolean, for example True or False; text that cannot
		' convert throws InvalidCastException.
		us.TreeDisabled = CType(ddlTreeDisabled.SelectedItem.Text, Boolean)
	End Sub

	Private Sub ddlTreeExpandAll_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTreeExpandAll.SelectedIndexChanged
		' Same conversion as TreeDisabled, so the item text must also be valid Boolean text.
		us.TreeExpandAll = CType(ddlTreeExpandAll.SelectedItem.Text, Boolean)
	End Sub

	Private Sub ddlTreeFolderClosedImage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTreeFolderClosedImage.SelectedIndexChanged
		' Copying the index pairs items by position: choosing the third closed image selects the
		' third item in the leaf, open and junction lists, whatever their text.
		ddlTreeFolderLeafImage.SelectedIndex = ddlTreeFolderClosedImage.SelectedIndex
		ddlTreeFolderOpenImage.SelectedIndex = ddlTreeFolderClosedImage.SelectedIndex
		ddlTreeJunctionImagePath.SelectedIndex = ddlTreeFolderClosedImage.SelectedIndex
		SetImages()
	End Sub

	Private Sub ddlTreeFolderDisplay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTreeFolderDisplay.SelectedIndexChanged
		' Each comparison is exact and case-sensitive, and text matching no branch leaves
		' TreeFolderDisplay unchanged.
		If ddlTreeFolderDisplay.SelectedItem.Text = "ShowNoImages" Then
			us.TreeFolderDisplay = Karamasoft.WebControls.UltimateSitemap.TreeFolderDisplayEnum.ShowNoImages
		ElseIf ddlTreeFolderDisplay.SelectedItem.Text = "ShowFolderOnly" Then
			us.TreeFolderDisplay = Karamasoft.WebControls.UltimateSitemap.TreeFolderDisplayEnum.ShowFolderOnly
		ElseIf ddlTreeFolderDisplay.SelectedItem.Text = "ShowLeafOnly" Then
			us.TreeFolderDisplay = Karamasoft.WebControls.UltimateSitemap.TreeFolderDisplayEnum.ShowLeafOnly
		ElseIf ddlTreeFolderDisplay.SelectedItem.Text = "ShowFolderAndLeaf" Then
			us.TreeFolderDisplay = Karamasoft.WebControls.UltimateSitemap.TreeFolderDisplayEnum.ShowFolderAndLeaf
		End If
	End Sub

	Private Sub ddlTreeFolderLeafImage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlTreeFolderLeafImage.SelectedIndexChanged
		' Same positional syncing as the closed-image handler, led here by the leaf list.
		ddlTreeFolderClosedImage.SelectedIndex = ddlTreeFolderLeafImage.SelectedIndex
		ddlTreeFolderOpenImage.SelectedIndex = ddlTreeFolderLeafImage.SelectedIndex
		ddlTreeJunctionImagePath.SelectedIndex = ddlTreeFolderLeafImage.SelectedIndex
		SetImages()
	End Sub

	Private Sub ddlTreeFolderOpenImage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTreeFolderOpenImage.SelectedIndexChanged
		' Same positional syncing, led by the open-image list.
		ddlTreeFolderClosedImage.SelectedIndex = ddlTreeFolderOpenImage.SelectedIndex
		ddlTreeFolderLeafImage.SelectedIndex = ddlTreeFolderOpenImage.SelectedIndex
		ddlTreeJunctionImagePath.SelectedIndex = ddlTreeFolderOpenImage.SelectedIndex
		SetImages()
	End Sub

	Private Sub ddlTreeImageCssClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTreeImageCssClass.SelectedIndexChanged
		us.TreeImageCssClass = ddlTreeImageCssClass.SelectedItem.Text
	End Sub

	Private Sub ddlTreeJunctionDisplay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTreeJunctionDisplay.SelectedIndexChanged
		' Text matching none of the three names leaves TreeJunctionDisplay at its current value.
		If ddlTreeJunctionDisplay.SelectedItem.Text = "ShowNoImages" Then
			us.TreeJunctionDisplay = Karamasoft.WebControls.UltimateSitemap.TreeJunctionDisplayEnum.ShowNoImages
		ElseIf ddlTreeJunctionDisplay.SelectedItem.Text = "ShowPlusMinusOnly" Then
			us.TreeJunctionDisplay = Karamasoft.WebControls.UltimateSitemap.TreeJunctionDisplayEnum.ShowPlusMinusOnly
		ElseIf ddlTreeJunctionDisplay.SelectedItem.Text = "ShowPlusMinusWithLines" Then
			us.TreeJunctionDisplay = Karamasoft.WebControls.UltimateSitemap.TreeJunctionDisplayEnum.ShowPlusMinusWithLines
		End If
	End Sub

	Private Sub ddlTreeJunctionImagePath_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTreeJunctionImagePath.SelectedIndexChanged
		' The junction list is synced by index too, so its items pair with the folder images by
		' position.
		ddlTreeFolderClosedImage.SelectedIndex = ddlTreeJunctionImagePath.SelectedIndex
		ddlTreeFolderLeafImage.SelectedIndex = ddlTreeJunctionImagePath.SelectedIndex
		ddlTreeFolderOpenImage.SelectedIndex = ddlTreeJunctionImagePath.SelectedIndex
		SetImages()
	End Sub

	''' <summary>
	''' Reads all four lists after the calling handler has synced them, so every image property is
	''' rewritten from the same index on any image change.
	''' </summary>
	Private Sub SetImages()
		us.TreeFolderClosedImage = ddlTreeFolderClosedImage.SelectedItem.Text
		us.TreeFolderLeafImage = ddlTreeFolderLeafImage.SelectedItem.Text
		us.TreeFolderOpenImage = ddlTreeFolderOpenImage.SelectedItem.Text
		us.TreeJunctionImagePath = ddlTreeJunctionImagePath.SelectedItem.Text
	End Sub

End Class

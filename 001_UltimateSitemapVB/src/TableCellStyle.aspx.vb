' Lets a page user pick table cell style settings from drop-down lists. Each list's change handler
' copies the selected item's displayed text into the matching property of us. Page_Init runs the
' designer hook and Page_Load does nothing, so all work happens in the change handlers, which
' ASP.NET raises after Load on a postback where the selection changed. The two alignment lists are
' mapped to UltimateSitemap enum members by their text, and the rest pass the text through
' unchanged.
Option Explicit On 
Option Strict On
Imports Karamasoft.WebControls


Public Class TableCellStyle
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'The following placeholder declaration is required by the Web Form Designer.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub ddlTableCellCssClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTableCellCssClass.SelectedIndexChanged

        ' The displayed text is what gets applied, not the item's Value, so renaming a list entry
        ' in the markup changes the CSS class name that is set.
        us.TableCellCssClass = ddlTableCellCssClass.SelectedItem.Text

    End Sub

    Private Sub ddlTableCellCssClassOverride_SelectedIndexChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles ddlTableCellCssClassOverride.SelectedIndexChanged

        us.TableCellCssClassOverride = ddlTableCellCssClassOverride.SelectedItem.Text

    End Sub

    Private Sub ddlTableCellHeight_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTableCellHeight.SelectedIndexChanged

        ' Height and width are passed as raw text, so a list entry such as "20px" or "50%" is
        ' assigned exactly as shown.
        us.TableCellHeight = ddlTableCellHeight.SelectedItem.Text

    End Sub

    Private Sub ddlTableCellHorizontalAlign_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTableCellHorizontalAlign.SelectedIndexChanged

        ' Option Strict On forbids assigning the text to an enum directly, so each expected label
        ' is matched exactly, and any other text leaves the previous alignment in place.
        If ddlTableCellHorizontalAlign.SelectedItem.Text = "Left" Then

            us.TableCellHorizontalAlign = UltimateSitemap.TableCellHorizontalAlignEnum.Left

        ElseIf ddlTableCellHorizontalAlign.SelectedItem.Text = "Center" Then

            us.TableCellHorizontalAlign = UltimateSitemap.TableCellHorizontalAlignEnum.Center

        ElseIf ddlTableCellHorizontalAlign.SelectedItem.Text = "Right" Then

            us.TableCellHorizontalAlign = UltimateSitemap.TableCellHorizontalAlignEnum.Right

        End If


    End Sub

    Private Sub ddlTableCellVerticalAlign_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTableCellVerticalAlign.SelectedIndexChanged

        ' This uses the same text-to-enum mapping as the horizontal list: "Middle" selects Middle,
        ' and an unmatched label changes nothing.
        If ddlTableCellVerticalAlign.SelectedItem.Text = "Top" Then

            us.TableCellVerticalAlign = UltimateSitemap.TableCellVerticalAlignEnum.Top

        ElseIf ddlTableCellVerticalAlign.SelectedItem.Text = "Middle" Then

            us.TableCellVerticalAlign = UltimateSitemap.TableCellVerticalAlignEnum.Middle

        ElseIf ddlTableCellVerticalAlign.SelectedItem.Text = "Bottom" Then

            us.TableCellVerticalAlign = UltimateSitemap.TableCellVerticalAlignEnum.Bottom

        End If

    End Sub

    Private Sub ddlTableCellWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlTableCellWidth.SelectedIndexChanged

        us.TableCellWidth = ddlTableCellWidth.SelectedItem.Text

    End Sub

End Class

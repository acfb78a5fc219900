' Lets a page user set separator colors, sizes and spacing from drop-down lists. Each change
' handler converts the selected item's displayed text and assigns it to a property of us. Color
' lists go through System.Drawing.Color.FromName and size or spacing lists go through CInt, as
' Option Strict On requires explicit conversion from String. Page_Load is empty, so settings
' change only when ASP.NET raises a list's change event after Load on a postback.
Option Explicit On 
Option Strict On
Imports Karamasoft.WebControls

Public Class TableSeparator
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

    Private Sub ddlHorizontalSeparatorColor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlHorizontalSeparatorColor.SelectedIndexChanged

        ' FromName looks the text up as a known color name, so an entry like "Red" gives that
        ' color, while an unknown name yields a color with all ARGB components zero rather than an
        ' error.
        us.HorizontalSeparatorColor = System.Drawing.Color.FromName(ddlHorizontalSeparatorColor.SelectedItem.Text)

    End Sub

    Private Sub ddlHorizontalSeparatorHeight_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlHorizontalSeparatorHeight.SelectedIndexChanged

        ' Each numeric list must hold only integer text: CInt("2") gives 2, CInt("2.5") rounds to
        ' 2 by banker's rounding, and non-numeric text throws InvalidCastException.
        us.HorizontalSeparatorHeight = CInt(ddlHorizontalSeparatorHeight.SelectedItem.Text)

    End Sub

    Private Sub ddlHorizontalSeparatorSpacing_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlHorizontalSeparatorSpacing.SelectedIndexChanged

        us.HorizontalSeparatorSpacing = CInt(ddlHorizontalSeparatorSpacing.SelectedItem.Text)

    End Sub

    Private Sub ddlSeparatorSpacingColor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlSeparatorSpacingColor.SelectedIndexChanged

        us.SeparatorSpacingColor = System.Drawing.Color.FromName(ddlSeparatorSpacingColor.SelectedItem.Text)

    End Sub

    Private Sub ddlVerticalSeparatorColor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlVerticalSeparatorColor.SelectedIndexChanged

        us.VerticalSeparatorColor = System.Drawing.Color.FromName(ddlVerticalSeparatorColor.SelectedItem.Text)

    End Sub

    Private Sub ddlVerticalSeparatorSpacing_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlVerticalSeparatorSpacing.SelectedIndexChanged

        us.VerticalSeparatorSpacing = CInt(ddlVerticalSeparatorSpacing.SelectedItem.Text)

    End Sub

    Private Sub ddlVerticalSeparatorWidth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlVerticalSeparatorWidth.SelectedIndexChanged

        us.VerticalSeparatorWidth = CInt(ddlVerticalSeparatorWidth.SelectedItem.Text)

    End Sub

End Class

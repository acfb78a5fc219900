''' <summary>
''' Builds a settings panel whose drop-down lists drive the table layout of the us sitemap control,
''' and each list's change handler copies the chosen text or enum value onto us. The table-format
''' handler also enables or disables the count lists. For the two variable formats it also forces
''' the fill direction and locks that list, so the list and us agree. Each count change goes through
''' FillDropdown, which rebuilds the matching split list and returns its default choice. Each count
''' sent to us is therefore followed by a split string that fits it.
''' </summary>
Public Class DisplayTable
  Inherits System.Web.UI.Page

  Protected WithEvents us As Karamasoft.WebControls.UltimateSitemap
  Protected WithEvents ddlColumnCount As System.Web.UI.WebControls.DropDownList
  Protected WithEvents ddlRowsPerColumn As System.Web.UI.WebControls.DropDownList
  Protected WithEvents ddlTableFormat As System.Web.UI.WebControls.DropDownList
  Protected WithEvents ddlRowCount As System.Web.UI.WebControls.DropDownList
  Protected WithEvents ddlColumnsPerRow As System.Web.UI.WebControls.DropDownList
  Protected WithEvents ddlTableFillType As System.Web.UI.WebControls.DropDownList
  Protected WithEvents ddlTableAutoFillType As System.Web.UI.WebControls.DropDownList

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
  End Sub

  ''' <summary>
  ''' Branches compare the item text, so renaming an option in the markup leaves its branch
  ''' unreached. With fixed rows and fixed columns, the user picks both counts and the fill
  ''' direction.
  ''' </summary>
  Private Sub ddlTableFormat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlTableFormat.SelectedIndexChanged
    If ddlTableFormat.SelectedItem.Text = "FixedRows_FixedColumns" Then
      ddlColumnCount.Enabled = True
      ddlColumnsPerRow.Enabled = False

      ddlRowCount.Enabled = True
      ddlRowsPerColumn.Enabled = False

      ddlTableAutoFillType.Enabled = True

      us.TableFormat = Karamasoft.WebControls.UltimateSitemap.TableFormatEnum.FixedRows_FixedColumns
    ElseIf ddlTableFormat.SelectedItem.Text = "FixedRows_VariableColumns" Then
      ddlColumnCount.Enabled = False
      ddlColumnsPerRow.Enabled = True

      ddlRowCount.Enabled = True
      ddlRowsPerColumn.Enabled = False

      ' Fixed rows with variable columns pins the fill direction to RowWise. The list shows it and
      ' is disabled so the user cannot change it, and us gets the same value before its format is
      ' set.
      ddlTableAutoFillType.SelectedIndex = ddlTableAutoFillType.Items.IndexOf(ddlTableAutoFillType.Items.FindByText("RowWise"))
      ddlTableAutoFillType.Enabled = False

      us.TableAutoFillType = Karamasoft.WebControls.UltimateSitemap.TableAutoFillTypeEnum.RowWise
      us.TableFormat = Karamasoft.WebControls.UltimateSitemap.TableFormatEnum.FixedRows_VariableColumns
    ElseIf ddlTableFormat.SelectedItem.Text = "FixedColumns_VariableRows" Then
      ddlColumnCount.Enabled = True
      ddlColumnsPerRow.Enabled = False

      ddlRowCount.Enabled = False
      ddlRowsPerColumn.Enabled = True

      ' This mirrors the branch above, with the direction pinned to ColumnWise for fixed columns
      ' with variable rows.
      ddlTableAutoFillType.SelectedIndex = ddlTableAutoFillType.Items.IndexOf(ddlTableAutoFillType.Items.FindByText("ColumnWise"))
      ddlTableAutoFillType.Enabled = False

      us.TableAutoFillType = Karamasoft.WebControls.UltimateSitemap.TableAutoFillTypeEnum.ColumnWise
      us.TableFormat = Karamasoft.WebControls.UltimateSitemap.TableFormatEnum.FixedColumns_VariableRows
    End If
  End Sub

  Private Sub ddlTableFillType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlTableFillType.SelectedIndexChanged
    If ddlTableFillType.SelectedItem.Text = "AutoFill" Then
      us.TableFillType = Karamasoft.WebControls.UltimateSitemap.TableFillTypeEnum.AutoFill
    ElseIf ddlTableFillType.SelectedItem.Text = "ManualFill" Then
      ' Manual fill resets both counts to the second list item and then rebuilds both split lists.
      ' The count is read first because FillDropdown needs it to choose which splits to offer.
      ddlColumnCount.SelectedIndex = 1
      us.ColumnCount = CInt(ddlColumnCount.SelectedItem.Text)
      us.RowsPerColumn = FillDropdown(ddlRowsPerColumn, CInt(ddlColumnCount.SelectedItem.Text))

      ddlRowCount.SelectedIndex = 1
      us.RowCount = CInt(ddlRowCount.SelectedItem.Text)
      us.ColumnsPerRow = FillDropdown(ddlColumnsPerRow, CInt(ddlRowCount.SelectedItem.Text))

      us.TableFillType = Karamasoft.WebControls.UltimateSitemap.TableFillTypeEnum.ManualFill
    End If
  End Sub

  Private Sub ddlTableAutoFillType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlTableAutoFillType.SelectedIndexChanged
    If ddlTableAutoFillType.SelectedItem.Text = "ColumnWise" Then
      us.TableAutoFillType = Karamasoft.WebControls.UltimateSitemap.TableAutoFillTypeEnum.ColumnWise
    ElseIf ddlTableAutoFillType.SelectedItem.Text = "RowWise" Then
      us.TableAutoFillType = Karamasoft.WebControls.UltimateSitemap.TableAutoFillTypeEnum.RowWise
    End If
  End Sub

  ''' <summary>
  ''' A new row count makes the old columns-per-row split stale, so the list is rebuilt and its
  ''' default split goes to us together with the count.
  ''' </summary>
  Private Sub ddlRowCount_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlRowCount.SelectedIndexChanged
    us.RowCount = CInt(ddlRowCount.SelectedItem.Text)
    us.ColumnsPerRow = FillDropdown(ddlColumnsPerRow, CInt(ddlRowCount.SelectedItem.Text))
  End Sub

  Private Sub ddlColumnsPerRow_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlColumnsPerRow.SelectedIndexChanged
    ' The split text, such as "2,2", is passed on as the string the list shows, not converted to a
    ' number.
    us.ColumnsPerRow = ddlColumnsPerRow.SelectedItem.Text
  End Sub

  Private Sub ddlColumnCount_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlColumnCount.SelectedIndexChanged
    us.ColumnCount = CInt(ddlColumnCount.SelectedItem.Text)
    us.RowsPerColumn = FillDropdown(ddlRowsPerColumn, CInt(ddlColumnCount.SelectedItem.Text))
  End Sub

  Private Sub ddlRowsPerColumn_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ddlRowsPerColumn.SelectedIndexChanged
    us.RowsPerColumn = ddlRowsPerColumn.SelectedItem.Text
  End Sub
  ''' <summary>
  ''' Replaces the list's items with splits of 4 into perCnt parts and returns the selected one. For
  ''' example, perCnt 2 adds "1,3", "2,2" and "3,1", selects index 1 and returns "2,2", while perCnt
  ''' 3 selects and returns "2,1,1". Only counts 1 to 4 add items.
  ''' </summary>
  Private Function FillDropdown(ByVal ddl As System.Web.UI.WebControls.DropDownList, ByVal perCnt As Integer) As String
    ddl.Items.Clear()
    Select Case perCnt
      Case 1 : ddl.Items.Add("4")
      Case 2
        ddl.Items.Add("1,3")
        ddl.Items.Add("2,2")
        ddl.Items.Add("3,1")
        ddl.SelectedIndex = 1
      Case 3
        ddl.Items.Add("1,1,2")
        ddl.Items.Add("1,2,1")
        ddl.Items.Add("2,1,1")
        ddl.SelectedIndex = 2
      Case 4 : ddl.Items.Add("1,1,1,1")
    End Select
    ' In the one-item cases no index is set, so the single added item is the selection whose text
    ' is returned.
    Return ddl.SelectedItem.Text
  End Function


End Class

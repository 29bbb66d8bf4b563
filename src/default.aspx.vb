Partial Public Class admin_auditing_default
    Inherits System.Web.UI.Page

    '''<summary>
    '''RadGrid1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadGrid1 As Global.Telerik.Web.UI.RadGrid

    '''<summary>
    '''ExportButton control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ExportButton As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''PurgeButton control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents PurgeButton As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''GridActionsComboBox control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents GridActionsComboBox As Global.Telerik.Web.UI.RadComboBox

    '''<summary>
    '''GridActions control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents GridActions As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''RadAjaxLoadingPanel1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents RadAjaxLoadingPanel1 As Global.Telerik.Web.UI.RadAjaxLoadingPanel

    '''<summary>
    '''MainPanel control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents MainPanel As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents Image2 As Image
    Protected WithEvents Platform As RadioButtonList
    Protected WithEvents Instance As RadioButtonList
    Protected WithEvents ArchivedData As RadioButtonList
    Protected WithEvents MaximumRecords As TextBox
    Protected WithEvents Img1 As ImageButton
    Protected WithEvents PasswordListComboBox As RadComboBox
    Protected WithEvents ActivityTypeComboBox As RadComboBox
    Protected WithEvents Sites As RadComboBox
    Protected WithEvents BeginDatePicker As RadDatePicker
    Protected WithEvents EndDatePicker As RadDatePicker
    Protected WithEvents SearchButton As LinkButton

    ' The audit field that each list of the filter panel chooses, in the order of Filters().
    Private ReadOnly FilterColumns As String() = {"Platform", "Instance", "PasswordList", "ActivityType", "Site"}

    Private Function Filters() As ListControl()
        Return {Platform, Instance, PasswordListComboBox, ActivityTypeComboBox, Sites}
    End Function

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If IsPostBack Then Return
        Dim lists = Filters()
        For i = 0 To FilterColumns.Length - 1
            Fill(lists(i), FilterColumns(i))
        Next
        Dim layout = Request.Cookies("AuditGridLayout")
        If layout Is Nothing Then Return
        SetPageSize(CInt(layout("PageSize")))
        RadGrid1.MasterTableView.SortExpressions.AddSortExpression(layout("Sort"))
        For Each column As GridColumn In RadGrid1.MasterTableView.Columns
            column.CurrentFilterValue = layout(column.UniqueName)
        Next
    End Sub

    Private Function Command() As SqliteCommand
        Dim connection As New SqliteConnection(ConfigurationManager.ConnectionStrings("Audit").ConnectionString)
        connection.Open()
        Return connection.CreateCommand()
    End Function

    Private Function Records(ByVal command As SqliteCommand) As DataTable
        Dim table As New DataTable()
        Using command.Connection
            table.Load(command.ExecuteReader())
        End Using
        Return table
    End Function

    ' An "All" choice, then the distinct values of the live and the archived records.
    Private Sub Fill(ByVal list As ListControl, ByVal column As String)
        Dim query = Command()
        query.CommandText = "SELECT DISTINCT " & column & " FROM (SELECT " & column & " FROM AuditRecords UNION ALL SELECT " & column & " FROM AuditRecordsArchive) WHERE " & column & " <> '' ORDER BY 1"
        list.Items.Add(New ListItem("All", ""))
        list.AppendDataBoundItems = True
        list.DataTextField = column
        list.DataSource = Records(query)
        list.DataBind()
        list.SelectedIndex = 0
    End Sub

    Private Function Table() As String
        Return If(ArchivedData.SelectedValue = "1", "AuditRecordsArchive", "AuditRecords")
    End Function

    ' " FROM … WHERE … ORDER BY … LIMIT …" of the filter panel's search, its values as parameters of the command.
    Private Function Search(ByVal query As SqliteCommand) As String
        Dim sql = " FROM " & Table() & " WHERE 1 = 1"
        Dim lists = Filters()
        For i = 0 To FilterColumns.Length - 1
            If lists(i).SelectedValue <> "" Then
                sql &= " AND " & FilterColumns(i) & " = @" & FilterColumns(i)
                query.Parameters.AddWithValue("@" & FilterColumns(i), lists(i).SelectedValue)
            End If
        Next
        If BeginDatePicker.SelectedDate.HasValue Then
            sql &= " AND AuditDate >= @Begin"
            query.Parameters.AddWithValue("@Begin", BeginDatePicker.SelectedDate.Value.ToString("yyyy-MM-dd"))
        End If
        If EndDatePicker.SelectedDate.HasValue Then
            sql &= " AND AuditDate < @End"
            query.Parameters.AddWithValue("@End", EndDatePicker.SelectedDate.Value.AddDays(1).ToString("yyyy-MM-dd"))
        End If
        sql &= " ORDER BY AuditDate DESC"
        ' An empty or non-numeric Maximum Records means no cap.
        Dim maximum As Integer
        If Integer.TryParse(MaximumRecords.Text, maximum) AndAlso maximum > 0 Then
            sql &= " LIMIT @Maximum"
            query.Parameters.AddWithValue("@Maximum", maximum)
        End If
        Return sql
    End Function

    Protected Sub RadGrid1_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles RadGrid1.NeedDataSource
        Dim query = Command()
        query.CommandText = "SELECT *" & Search(query)
        RadGrid1.DataSource = Records(query)
    End Sub

    Protected Sub SearchButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SearchButton.Click
        RadGrid1.CurrentPageIndex = 0
        RadGrid1.Rebind()
    End Sub

    Protected Sub ExportButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExportButton.Click
        RadGrid1.ExportSettings.FileName = "AuditRecords"
        RadGrid1.ExportSettings.IgnorePaging = True
        RadGrid1.MasterTableView.ExportToExcel()
    End Sub

    Protected Sub PurgeButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PurgeButton.Click
        Dim query = Command()
        query.CommandText = "DELETE FROM " & Table() & " WHERE rowid IN (SELECT rowid" & Search(query) & ")"
        Using query.Connection
            query.ExecuteNonQuery()
        End Using
        RadGrid1.Rebind()
    End Sub

    Protected Sub GridActionsComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles GridActionsComboBox.SelectedIndexChanged
        Dim action = GridActionsComboBox.SelectedValue
        If action = "Save" Then
            Dim layout As New HttpCookie("AuditGridLayout") With {.Expires = Date.Now.AddYears(1)}
            layout("PageSize") = If(RadGrid1.AllowPaging, RadGrid1.PageSize, 0)
            layout("Sort") = RadGrid1.MasterTableView.SortExpressions.GetSortString()
            For Each column As GridColumn In RadGrid1.MasterTableView.Columns
                layout(column.UniqueName) = column.CurrentFilterValue
            Next
            Response.Cookies.Add(layout)
        ElseIf IsNumeric(action) Then
            SetPageSize(CInt(action))
            RadGrid1.Rebind()
        End If
        GridActionsComboBox.SelectedIndex = 0
    End Sub

    ' A page size of 0 shows all records on one page.
    Private Sub SetPageSize(ByVal size As Integer)
        RadGrid1.AllowPaging = size > 0
        If size > 0 Then RadGrid1.PageSize = size
        RadGrid1.CurrentPageIndex = 0
    End Sub
End Class

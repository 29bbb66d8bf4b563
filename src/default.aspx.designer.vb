Option Strict On
Option Explicit On


Namespace ASP
Partial Public Class admin_auditing_default_aspx
    Inherits Global.admin_auditing_default

    <DebuggerNonUserCode>
    Private Function __BuildControl__control207() As Global.Telerik.Web.UI.GridTemplateColumn
        Dim column As New Global.Telerik.Web.UI.GridTemplateColumn()
        column.ItemTemplate = New Global.System.Web.UI.CompiledBindableTemplateBuilder(New Global.System.Web.UI.BuildTemplateMethod(AddressOf __BuildControl__control208), Nothing)
        column.DataField = "Description"
        column.UniqueName = "Description"
        column.SortExpression = "Description"
        column.HeaderText = "Description"
        column.DataType = GetType(String)
        column.AutoPostBackOnFilter = True
        column.CurrentFilterFunction = Global.Telerik.Web.UI.GridKnownFunction.Contains
        __BuildControl__control219(column.ItemStyle)
        Return column
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control171(ByVal __ctrl As Global.Telerik.Web.UI.GridColumnCollection)
        Dim dateColumn As Global.Telerik.Web.UI.GridDateTimeColumn = __BuildControl__control172()
        __ctrl.Add(dateColumn)
        Dim column1 As Global.Telerik.Web.UI.GridTemplateColumn = __BuildControl__control173()
        __ctrl.Add(column1)
        Dim column2 As Global.Telerik.Web.UI.GridTemplateColumn = __BuildControl__control177()
        __ctrl.Add(column2)
        Dim column3 As Global.Telerik.Web.UI.GridTemplateColumn = __BuildControl__control181()
        __ctrl.Add(column3)
        Dim column4 As Global.Telerik.Web.UI.GridTemplateColumn = __BuildControl__control185()
        __ctrl.Add(column4)
        Dim column5 As Global.Telerik.Web.UI.GridTemplateColumn = __BuildControl__control189()
        __ctrl.Add(column5)
        Dim column6 As Global.Telerik.Web.UI.GridTemplateColumn = __BuildControl__control193()
        __ctrl.Add(column6)
        Dim column7 As Global.Telerik.Web.UI.GridTemplateColumn = __BuildControl__control199()
        __ctrl.Add(column7)
        Dim column8 As Global.Telerik.Web.UI.GridTemplateColumn = __BuildControl__control203()
        __ctrl.Add(column8)
        Dim descriptionColumn As Global.Telerik.Web.UI.GridTemplateColumn = __BuildControl__control207()
        __ctrl.Add(descriptionColumn)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control170(ByVal __ctrl As Global.Telerik.Web.UI.GridTableView)
        __ctrl.DataKeyNames = New String() {"AuditDate"}
        __ctrl.ClientDataKeyNames = New String() {"AuditDate"}
        __ctrl.PagerStyle.Mode = Global.Telerik.Web.UI.GridPagerMode.Advanced
        __BuildControl__control171(__ctrl.Columns)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control220(ByVal __ctrl As Global.Telerik.Web.UI.GridGroupingSettings)
        __ctrl.CaseSensitive = False
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control222(ByVal __ctrl As Global.Telerik.Web.UI.GridSelecting)
        __ctrl.AllowRowSelect = False
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control223(ByVal __ctrl As Global.Telerik.Web.UI.GridResizing)
        __ctrl.AllowResizeToFit = True
        __ctrl.AllowColumnResize = True
        __ctrl.AllowRowResize = False
        __ctrl.ResizeGridOnColumnResize = False
        __ctrl.ClipCellContentOnResize = False
        __ctrl.EnableRealTimeResize = False
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control221(ByVal __ctrl As Global.Telerik.Web.UI.GridClientSettings)
        __ctrl.AllowColumnsReorder = True
        __ctrl.ReorderColumnsOnClient = False
        __ctrl.ColumnsReorderMethod = Global.Telerik.Web.UI.GridClientSettings.GridColumnsReorderMethod.Reorder
        __ctrl.EnableRowHoverStyle = True
        __BuildControl__control222(__ctrl.Selecting)
        __BuildControl__control223(__ctrl.Resizing)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control225(ByVal __ctrl As Global.Telerik.Web.UI.AnimationSettings)
        __ctrl.Type = Global.Telerik.Web.UI.AnimationType.OutQuint
        __ctrl.Duration = 200
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control224(ByVal __ctrl As Global.Telerik.Web.UI.GridFilterMenu)
        __ctrl.Skin = "Metro"
        __ctrl.EnableTheming = True
        __BuildControl__control225(__ctrl.CollapseAnimation)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControlRadGrid1() As Global.Telerik.Web.UI.RadGrid
        Dim grid As New Global.Telerik.Web.UI.RadGrid()
        RadGrid1 = grid
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "RadGrid1"
        grid.AllowPaging = True
        grid.AllowSorting = True
        grid.ShowStatusBar = True
        grid.Skin = "Metro"
        grid.AutoGenerateColumns = False
        grid.AllowFilteringByColumn = True
        CType(grid, Global.System.Web.UI.IAttributeAccessor).SetAttribute("AllowColumnResize", "True")
        grid.PageSize = 15
        grid.EnableLinqExpressions = False
        __BuildControl__control170(grid.MasterTableView)
        __BuildControl__control220(grid.GroupingSettings)
        __BuildControl__control221(grid.ClientSettings)
        __BuildControl__control224(grid.FilterMenu)
        Return grid
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control226() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        <div style=""margin-top: 8px;"">" & vbCrLf & "                            ")
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control227() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("Export to Excel")
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlExportButton() As Global.System.Web.UI.WebControls.LinkButton
        Dim button As New Global.System.Web.UI.WebControls.LinkButton()
        ExportButton = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "ExportButton"
        button.CssClass = "stLink"
        button.CausesValidation = False
        button.OnClientClick = "return ShowReportLoading();"
        Dim literal As Global.System.Web.UI.LiteralControl = __BuildControl__control227()
        Dim parser As Global.System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(literal)
        Return button
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control228() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("&nbsp;|&nbsp;" & vbCrLf & "                            ")
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control229() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl("Purge Audit Records")
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlPurgeButton() As Global.System.Web.UI.WebControls.LinkButton
        Dim button As New Global.System.Web.UI.WebControls.LinkButton()
        PurgeButton = button
        button.ApplyStyleSheetSkin(Me)
        button.ID = "PurgeButton"
        button.CssClass = "stLink"
        button.CausesValidation = False
        Dim literal As Global.System.Web.UI.LiteralControl = __BuildControl__control229()
        Dim parser As Global.System.Web.UI.IParserAccessor = button
        parser.AddParsedSubObject(literal)
        Return button
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control230() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control231() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "        ")
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control233() As Global.Telerik.Web.UI.RadComboBoxItem
        Dim item As New Global.Telerik.Web.UI.RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Grid Layout Actions..."
        item.Font.Italic = True
        Return item
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control234() As Global.Telerik.Web.UI.RadComboBoxItem
        Dim item As New Global.Telerik.Web.UI.RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Save Grid Layout"
        item.Value = "Save"
        item.ImageUrl = "/images/black-save-16.png"
        Return item
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control235() As Global.Telerik.Web.UI.RadComboBoxItem
        Dim item As New Global.Telerik.Web.UI.RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Reset to 10 Records"
        item.Value = "10"
        item.ImageUrl = "/images/black-bars-10-16.png"
        Return item
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control236() As Global.Telerik.Web.UI.RadComboBoxItem
        Dim item As New Global.Telerik.Web.UI.RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Reset to 20 Records"
        item.Value = "20"
        item.ImageUrl = "/images/black-bars-20-16.png"
        Return item
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control237() As Global.Telerik.Web.UI.RadComboBoxItem
        Dim item As New Global.Telerik.Web.UI.RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Reset to 30 Records"
        item.Value = "30"
        item.ImageUrl = "/images/black-bars-30-16.png"
        Return item
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control238() As Global.Telerik.Web.UI.RadComboBoxItem
        Dim item As New Global.Telerik.Web.UI.RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Reset to 40 Records"
        item.Value = "40"
        item.ImageUrl = "/images/black-bars-40-16.png"
        Return item
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control239() As Global.Telerik.Web.UI.RadComboBoxItem
        Dim item As New Global.Telerik.Web.UI.RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Reset to 50 Records"
        item.Value = "50"
        item.ImageUrl = "/images/black-bars-50-16.png"
        Return item
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control240() As Global.Telerik.Web.UI.RadComboBoxItem
        Dim item As New Global.Telerik.Web.UI.RadComboBoxItem()
        item.ApplyStyleSheetSkin(Me)
        item.Text = "Reset to All Records"
        item.Value = "0"
        item.ImageUrl = "/images/black-bars-all-16.png"
        Return item
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control232(ByVal __ctrl As Global.Telerik.Web.UI.RadComboBoxItemCollection)
        Dim headerItem As Global.Telerik.Web.UI.RadComboBoxItem = __BuildControl__control233()
        __ctrl.Add(headerItem)
        Dim saveItem As Global.Telerik.Web.UI.RadComboBoxItem = __BuildControl__control234()
        __ctrl.Add(saveItem)
        Dim item10 As Global.Telerik.Web.UI.RadComboBoxItem = __BuildControl__control235()
        __ctrl.Add(item10)
        Dim item20 As Global.Telerik.Web.UI.RadComboBoxItem = __BuildControl__control236()
        __ctrl.Add(item20)
        Dim item30 As Global.Telerik.Web.UI.RadComboBoxItem = __BuildControl__control237()
        __ctrl.Add(item30)
        Dim item40 As Global.Telerik.Web.UI.RadComboBoxItem = __BuildControl__control238()
        __ctrl.Add(item40)
        Dim item50 As Global.Telerik.Web.UI.RadComboBoxItem = __BuildControl__control239()
        __ctrl.Add(item50)
        Dim itemAll As Global.Telerik.Web.UI.RadComboBoxItem = __BuildControl__control240()
        __ctrl.Add(itemAll)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControlGridActionsComboBox() As Global.Telerik.Web.UI.RadComboBox
        Dim comboBox As New Global.Telerik.Web.UI.RadComboBox()
        GridActionsComboBox = comboBox
        comboBox.ApplyStyleSheetSkin(Me)
        comboBox.ID = "GridActionsComboBox"
        comboBox.Skin = "Metro"
        comboBox.Width = New Global.System.Web.UI.WebControls.Unit(160.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        comboBox.AutoPostBack = True
        comboBox.OnClientSelectedIndexChanging = "GridActionsIndexChanging"
        __BuildControl__control232(comboBox.Items)
        Return comboBox
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control241() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "    ")
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlGridActions() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
        Dim container As New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
        GridActions = container
        container.ID = "GridActions"
        CType(container, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "display: inline;")
        Dim leadingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control231()
        Dim parser As Global.System.Web.UI.IParserAccessor = container
        parser.AddParsedSubObject(leadingLiteral)
        Dim comboBox As Global.Telerik.Web.UI.RadComboBox = __BuildControlGridActionsComboBox()
        parser.AddParsedSubObject(comboBox)
        Dim trailingLiteral As Global.System.Web.UI.LiteralControl = __BuildControl__control241()
        parser.AddParsedSubObject(trailingLiteral)
        Return container
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control242() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "                        </div>" & vbCrLf & vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "                ")
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlRadAjaxLoadingPanel1() As Global.Telerik.Web.UI.RadAjaxLoadingPanel
        Dim panel As New Global.Telerik.Web.UI.RadAjaxLoadingPanel()
        RadAjaxLoadingPanel1 = panel
        panel.ApplyStyleSheetSkin(Me)
        panel.ID = "RadAjaxLoadingPanel1"
        panel.Width = New Global.System.Web.UI.WebControls.Unit(50.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        panel.Height = New Global.System.Web.UI.WebControls.Unit(50.0R, Global.System.Web.UI.WebControls.UnitType.Pixel)
        panel.Skin = "Metro"
        panel.EnableSkinTransparency = True
        panel.BackgroundTransparency = 100
        Return panel
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control243() As Global.System.Web.UI.LiteralControl
        Dim literal As New Global.System.Web.UI.LiteralControl(vbCrLf & "            ")
        Return literal
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlMainPanel() As Global.Telerik.Web.UI.RadAjaxPanel
        Dim panel As New Global.Telerik.Web.UI.RadAjaxPanel()
        MainPanel = panel
        panel.ApplyStyleSheetSkin(Me)
        panel.ID = "MainPanel"
        panel.Width = New Global.System.Web.UI.WebControls.Unit(100.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
        panel.Height = New Global.System.Web.UI.WebControls.Unit(100.0R, Global.System.Web.UI.WebControls.UnitType.Percentage)
        panel.CssClass = "mainPanel"
        Dim parser As Global.System.Web.UI.IParserAccessor = panel

        Dim literal26 As Global.System.Web.UI.LiteralControl = __BuildControl__control26()
        parser.AddParsedSubObject(literal26)
        Dim image2Control As Global.System.Web.UI.WebControls.Image = __BuildControlImage2()
        parser.AddParsedSubObject(image2Control)
        Dim literal27 As Global.System.Web.UI.LiteralControl = __BuildControl__control27()
        parser.AddParsedSubObject(literal27)
        Dim platformList As Global.System.Web.UI.WebControls.RadioButtonList = __BuildControlPlatform()
        parser.AddParsedSubObject(platformList)
        Dim literal35 As Global.System.Web.UI.LiteralControl = __BuildControl__control35()
        parser.AddParsedSubObject(literal35)
        Dim instanceList As Global.System.Web.UI.WebControls.RadioButtonList = __BuildControlInstance()
        parser.AddParsedSubObject(instanceList)
        Dim literal40 As Global.System.Web.UI.LiteralControl = __BuildControl__control40()
        parser.AddParsedSubObject(literal40)
        Dim archivedDataList As Global.System.Web.UI.WebControls.RadioButtonList = __BuildControlArchivedData()
        parser.AddParsedSubObject(archivedDataList)
        Dim literal44 As Global.System.Web.UI.LiteralControl = __BuildControl__control44()
        parser.AddParsedSubObject(literal44)
        Dim maximumRecordsBox As Global.System.Web.UI.WebControls.TextBox = __BuildControlMaximumRecords()
        parser.AddParsedSubObject(maximumRecordsBox)
        Dim literal45 As Global.System.Web.UI.LiteralControl = __BuildControl__control45()
        parser.AddParsedSubObject(literal45)
        Dim img1Button As Global.System.Web.UI.WebControls.ImageButton = __BuildControlImg1()
        parser.AddParsedSubObject(img1Button)
        Dim literal46 As Global.System.Web.UI.LiteralControl = __BuildControl__control46()
        parser.AddParsedSubObject(literal46)
        Dim passwordListBox As Global.Telerik.Web.UI.RadComboBox = __BuildControlPasswordListComboBox()
        parser.AddParsedSubObject(passwordListBox)
        Dim literal47 As Global.System.Web.UI.LiteralControl = __BuildControl__control47()
        parser.AddParsedSubObject(literal47)
        Dim activityTypeBox As Global.Telerik.Web.UI.RadComboBox = __BuildControlActivityTypeComboBox()
        parser.AddParsedSubObject(activityTypeBox)
        Dim literal162 As Global.System.Web.UI.LiteralControl = __BuildControl__control162()
        parser.AddParsedSubObject(literal162)
        Dim sitesBox As Global.Telerik.Web.UI.RadComboBox = __BuildControlSites()
        parser.AddParsedSubObject(sitesBox)
        Dim literal163 As Global.System.Web.UI.LiteralControl = __BuildControl__control163()
        parser.AddParsedSubObject(literal163)
        Dim beginPicker As Global.Telerik.Web.UI.RadDatePicker = __BuildControlBeginDatePicker()
        parser.AddParsedSubObject(beginPicker)
        Dim literal165 As Global.System.Web.UI.LiteralControl = __BuildControl__control165()
        parser.AddParsedSubObject(literal165)
        Dim endPicker As Global.Telerik.Web.UI.RadDatePicker = __BuildControlEndDatePicker()
        parser.AddParsedSubObject(endPicker)
        Dim literal167 As Global.System.Web.UI.LiteralControl = __BuildControl__control167()
        parser.AddParsedSubObject(literal167)
        Dim searchLink As Global.System.Web.UI.WebControls.LinkButton = __BuildControlSearchButton()
        parser.AddParsedSubObject(searchLink)
        Dim literal169 As Global.System.Web.UI.LiteralControl = __BuildControl__control169()
        parser.AddParsedSubObject(literal169)
        Dim grid As Global.Telerik.Web.UI.RadGrid = __BuildControlRadGrid1()
        parser.AddParsedSubObject(grid)
        Dim literal226 As Global.System.Web.UI.LiteralControl = __BuildControl__control226()
        parser.AddParsedSubObject(literal226)
        Dim exportLink As Global.System.Web.UI.WebControls.LinkButton = __BuildControlExportButton()
        parser.AddParsedSubObject(exportLink)
        Dim literal228 As Global.System.Web.UI.LiteralControl = __BuildControl__control228()
        parser.AddParsedSubObject(literal228)
        Dim purgeLink As Global.System.Web.UI.WebControls.LinkButton = __BuildControlPurgeButton()
        parser.AddParsedSubObject(purgeLink)
        Dim literal230 As Global.System.Web.UI.LiteralControl = __BuildControl__control230()
        parser.AddParsedSubObject(literal230)
        Dim gridActionsContainer As Global.System.Web.UI.HtmlControls.HtmlGenericControl = __BuildControlGridActions()
        parser.AddParsedSubObject(gridActionsContainer)
        Dim literal242 As Global.System.Web.UI.LiteralControl = __BuildControl__control242()
        parser.AddParsedSubObject(literal242)
        Dim loadingPanel As Global.Telerik.Web.UI.RadAjaxLoadingPanel = __BuildControlRadAjaxLoadingPanel1()
        parser.AddParsedSubObject(loadingPanel)
        Dim literal243 As Global.System.Web.UI.LiteralControl = __BuildControl__control243()
        parser.AddParsedSubObject(literal243)

        Return panel
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control26() As LiteralControl
        Return New LiteralControl("<table class=""filters"">" & vbCrLf & "<tr><td colspan=""2"">")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control27() As LiteralControl
        Return New LiteralControl(" <b>Audit Records</b></td></tr>" & vbCrLf & "<tr><td>Platform:</td><td>")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control35() As LiteralControl
        Return New LiteralControl("</td></tr>" & vbCrLf & "<tr><td>Instance:</td><td>")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control40() As LiteralControl
        Return New LiteralControl("</td></tr>" & vbCrLf & "<tr><td>Data:</td><td>")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control44() As LiteralControl
        Return New LiteralControl("</td></tr>" & vbCrLf & "<tr><td>Maximum Records:</td><td>")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control45() As LiteralControl
        Return New LiteralControl(" ")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control46() As LiteralControl
        Return New LiteralControl("</td></tr>" & vbCrLf & "<tr><td>Password List:</td><td>")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control47() As LiteralControl
        Return New LiteralControl("</td></tr>" & vbCrLf & "<tr><td>Activity Type:</td><td>")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control162() As LiteralControl
        Return New LiteralControl("</td></tr>" & vbCrLf & "<tr><td>Site:</td><td>")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control163() As LiteralControl
        Return New LiteralControl("</td></tr>" & vbCrLf & "<tr><td>Begin Date:</td><td>")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control165() As LiteralControl
        Return New LiteralControl("</td></tr>" & vbCrLf & "<tr><td>End Date:</td><td>")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control167() As LiteralControl
        Return New LiteralControl("</td></tr>" & vbCrLf & "<tr><td></td><td>")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control169() As LiteralControl
        Return New LiteralControl("</td></tr>" & vbCrLf & "</table>" & vbCrLf & "<div class=""gridPanel"">" & vbCrLf & "<div>" & vbCrLf & "")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlImage2() As Image
        Image2 = New Image With {.ID = "Image2", .ImageUrl = "/images/black-audit-16.png", .AlternateText = "Audit"}
        Return Image2
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlPlatform() As RadioButtonList
        Platform = New RadioButtonList With {.ID = "Platform", .RepeatDirection = RepeatDirection.Horizontal}
        Return Platform
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlInstance() As RadioButtonList
        Instance = New RadioButtonList With {.ID = "Instance", .RepeatDirection = RepeatDirection.Horizontal}
        Return Instance
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlArchivedData() As RadioButtonList
        ArchivedData = New RadioButtonList With {.ID = "ArchivedData", .RepeatDirection = RepeatDirection.Horizontal}
        ArchivedData.Items.Add(New ListItem("Live", "0") With {.Selected = True})
        ArchivedData.Items.Add(New ListItem("Archived", "1"))
        Return ArchivedData
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlMaximumRecords() As TextBox
        MaximumRecords = New TextBox With {.ID = "MaximumRecords", .Text = "1000", .Width = Unit.Pixel(60)}
        Return MaximumRecords
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlImg1() As ImageButton
        Img1 = New ImageButton With {.ID = "Img1", .ImageUrl = "/images/black-info-16.png", .ToolTip = "Leave empty to show all records", .OnClientClick = "return false;"}
        Return Img1
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlPasswordListComboBox() As RadComboBox
        PasswordListComboBox = New RadComboBox With {.ID = "PasswordListComboBox", .Skin = "Metro", .Width = Unit.Pixel(200)}
        Return PasswordListComboBox
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlActivityTypeComboBox() As RadComboBox
        ActivityTypeComboBox = New RadComboBox With {.ID = "ActivityTypeComboBox", .Skin = "Metro", .Width = Unit.Pixel(200)}
        Return ActivityTypeComboBox
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlSites() As RadComboBox
        Sites = New RadComboBox With {.ID = "Sites", .Skin = "Metro", .Width = Unit.Pixel(200)}
        Return Sites
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlBeginDatePicker() As RadDatePicker
        BeginDatePicker = New RadDatePicker With {.ID = "BeginDatePicker", .Skin = "Metro"}
        Return BeginDatePicker
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlEndDatePicker() As RadDatePicker
        EndDatePicker = New RadDatePicker With {.ID = "EndDatePicker", .Skin = "Metro"}
        Return EndDatePicker
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlSearchButton() As LinkButton
        SearchButton = New LinkButton With {.ID = "SearchButton", .Text = "Search", .CssClass = "stLink"}
        Return SearchButton
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control172() As GridDateTimeColumn
        Return New GridDateTimeColumn With {.DataField = "AuditDate", .UniqueName = "AuditDate", .SortExpression = "AuditDate", .HeaderText = "Date", .DataType = GetType(Date), .DataFormatString = "{0:yyyy-MM-dd HH:mm:ss}", .AutoPostBackOnFilter = True, .CurrentFilterFunction = GridKnownFunction.Contains}
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control173() As GridTemplateColumn
        Return __BuildColumn("Platform", "Platform")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control177() As GridTemplateColumn
        Return __BuildColumn("Instance", "Instance")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control181() As GridTemplateColumn
        Return __BuildColumn("UserName", "User")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control185() As GridTemplateColumn
        Return __BuildColumn("PasswordList", "Password List")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control189() As GridTemplateColumn
        Return __BuildColumn("Title", "Title")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control193() As GridTemplateColumn
        Return __BuildColumn("ActivityType", "Activity Type")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control199() As GridTemplateColumn
        Return __BuildColumn("Site", "Site")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control203() As GridTemplateColumn
        Return __BuildColumn("IPAddress", "IP Address")
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildColumn(ByVal field As String, ByVal header As String) As GridTemplateColumn
        Dim column As New GridTemplateColumn With {.DataField = field, .UniqueName = field, .SortExpression = field, .HeaderText = header, .DataType = GetType(String), .AutoPostBackOnFilter = True, .CurrentFilterFunction = GridKnownFunction.Contains}
        column.ItemTemplate = New CompiledBindableTemplateBuilder(Sub(container) __BuildItem(container, field), Nothing)
        Return column
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control208(ByVal __ctrl As Control)
        __BuildItem(__ctrl, "Description")
    End Sub

    ' <%# Eval(field) %>, encoded.
    <DebuggerNonUserCode>
    Private Sub __BuildItem(ByVal __ctrl As Control, ByVal field As String)
        Dim text As New Literal With {.Mode = LiteralMode.Encode}
        AddHandler text.DataBinding, Sub() text.Text = Convert.ToString(DataBinder.Eval(CType(text.BindingContainer, IDataItemContainer).DataItem, field))
        CType(__ctrl, IParserAccessor).AddParsedSubObject(text)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control219(ByVal __ctrl As TableItemStyle)
        __ctrl.Wrap = True
    End Sub

    ' AutoEventWireup="false": the handlers are joined by their Handles clauses.
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        __BuildControlTree(Me)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_auditing_default_aspx)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl("<!DOCTYPE html>" & vbCrLf & "<html><head><title>Audit Records</title>" & vbCrLf & "<script type=""text/javascript"">" & vbCrLf &
            "function ShowReportLoading() { var p = document.getElementById('RadAjaxLoadingPanel1'); p.style.display = ''; setTimeout(function () { p.style.display = 'none'; }, 3000); return true; }" & vbCrLf &
            "function GridActionsIndexChanging(sender, args) { var v = sender.value; if (v != 'Save' && !confirm('Reset the grid to ' + (v == '0' ? 'all' : v) + ' records?')) args.set_cancel(true); }" & vbCrLf &
            "</script></head>" & vbCrLf & "<body>" & vbCrLf))
        Dim form As New HtmlForm With {.ID = "form1"}
        CType(form, IParserAccessor).AddParsedSubObject(__BuildControlMainPanel())
        parser.AddParsedSubObject(form)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body></html>"))
    End Sub
End Class
End Namespace

Option Strict On
Option Explicit On

Imports System.Web
Imports System.Web.UI
Imports Telerik.Web.UI

Namespace ASP
Partial Public Class admin_passwordresetportal_addomains_default_aspx
    Inherits Global.admin_passwordresetportal_addomains_default
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean

    Private Shared __stringResource As Object

    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/admin/passwordresetportal/addomains/default.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/admin/passwordresetportal/addomains/default.aspx"
            dependencies(1) = "~/admin/passwordresetportal/addomains/default.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlControls.HtmlLink
        Dim __ctrl As HtmlControls.HtmlLink
        __ctrl = New HtmlControls.HtmlLink()
        __ctrl.Href = "~/App_Themes/stylesheet-8000.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlControls.HtmlLink
        Dim __ctrl As HtmlControls.HtmlLink
        __ctrl = New HtmlControls.HtmlLink()
        __ctrl.Href = "~/App_Themes/Menu.Metro.css"
        CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlControls.HtmlTitle
        Dim __ctrl As HtmlControls.HtmlTitle
        __ctrl = New HtmlControls.HtmlTitle()
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllitHead() As WebControls.Literal
        Dim __ctrl As WebControls.Literal
        __ctrl = New WebControls.Literal()
        Me.litHead = __ctrl
        __ctrl.ID = "litHead"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As RadCodeBlock
        Dim __ctrl As RadCodeBlock
        __ctrl = New RadCodeBlock()
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control5))
        Return __ctrl
    End Function

    Private Sub __Render__control5(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.WriteUTF8ResourceString(__w, 0, 349, True)
        __w.Write(Telerik.Web.SkinRegistrar.GetWebResourceUrl(Me.Page, GetType(RadGrid), "Telerik.Web.UI.Skins.Metro.Common.radActionsSprite.png"))
        Me.WriteUTF8ResourceString(__w, 349, 440, True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadCodeBlock1() As RadCodeBlock
        Dim __ctrl As RadCodeBlock
        __ctrl = New RadCodeBlock()
        Me.RadCodeBlock1 = __ctrl
        __ctrl.ID = "RadCodeBlock1"
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(789, 839, False))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlControls.HtmlHead
        Dim __ctrl As HtmlControls.HtmlHead
        __ctrl = New HtmlControls.HtmlHead("head")
        Me.Head1 = __ctrl
        __ctrl.ID = "Head1"
        Dim __ctrl1 As HtmlControls.HtmlLink = Me.__BuildControl__control2()
        Dim __ctrl2 As HtmlControls.HtmlLink
        Dim __ctrl3 As HtmlControls.HtmlTitle
        Dim __ctrl4 As WebControls.Literal
        Dim __ctrl5 As RadCodeBlock
        Dim __ctrl6 As RadCodeBlock
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        __ctrl2 = Me.__BuildControl__control3()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/jquery-1.9.1.min.js""></script>" & vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/cs_library-8000.min.js""></script>" & vbCrLf))
        __ctrl3 = Me.__BuildControl__control4()
        __parser.AddParsedSubObject(__ctrl3)
        __ctrl4 = Me.__BuildControllitHead()
        __parser.AddParsedSubObject(__ctrl4)
        __ctrl5 = Me.__BuildControl__control5()
        __parser.AddParsedSubObject(__ctrl5)
        __ctrl6 = Me.__BuildControlRadCodeBlock1()
        __parser.AddParsedSubObject(__ctrl6)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadScriptManager1() As RadScriptManager
        Dim __ctrl As RadScriptManager
        __ctrl = New RadScriptManager()
        Me.RadScriptManager1 = __ctrl
        __ctrl.ID = "RadScriptManager1"
        __ctrl.AsyncPostBackTimeout = 3600
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As AjaxUpdatedControl
        Dim __ctrl As AjaxUpdatedControl
        __ctrl = New AjaxUpdatedControl()
        __ctrl.ControlID = "RadGrid1"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As AjaxUpdatedControlsCollection)
        Dim __ctrl1 As AjaxUpdatedControl = Me.__BuildControl__control9()
        __ctrl.Add(__ctrl1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As AjaxSetting
        Dim __ctrl As AjaxSetting
        __ctrl = New AjaxSetting()
        __ctrl.AjaxControlID = "RadGrid1"
        Me.__BuildControl__control8(__ctrl.UpdatedControls)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As AjaxSettingsCollection)
        Dim __ctrl1 As AjaxSetting = Me.__BuildControl__control7()
        __ctrl.Add(__ctrl1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadAjaxManager1() As RadAjaxManager
        Dim __ctrl As RadAjaxManager
        __ctrl = New RadAjaxManager()
        Me.RadAjaxManager1 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RadAjaxManager1"
        CType(__ctrl, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
        Me.__BuildControl__control6(__ctrl.AjaxSettings)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlImage2() As WebControls.Image
        Dim __ctrl As WebControls.Image
        __ctrl = New WebControls.Image()
        Me.Image2 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Image2"
        __ctrl.ImageUrl = "~/images/black-active-directory-16.png"
        __ctrl.ImageAlign = WebControls.ImageAlign.Baseline
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlADAuthentication() As HtmlControls.HtmlGenericControl
        Dim __ctrl As HtmlControls.HtmlGenericControl
        __ctrl = New HtmlControls.HtmlGenericControl("div")
        Me.ADAuthentication = __ctrl
        __ctrl.ID = "ADAuthentication"
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1628, 914, True))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As DataBoundLiteralControl
        Dim __ctrl As DataBoundLiteralControl
        __ctrl = New DataBoundLiteralControl(1, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "            ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control14
        Return __ctrl
    End Function

    Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, GridItem)
        target.SetDataBoundString(0, System.Convert.ToString(Me.Eval("ADDomainID"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As Control)
        Dim __ctrl1 As DataBoundLiteralControl = Me.__BuildControl__control14()
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As WebControls.TableItemStyle)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As GridTemplateColumn
        Dim __ctrl As GridTemplateColumn
        __ctrl = New GridTemplateColumn()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control13), Nothing)
        __ctrl.DataField = "ADDomainID"
        __ctrl.UniqueName = "ADDomainID"
        __ctrl.SortExpression = "ADDomainID"
        __ctrl.HeaderText = "ADDomainID"
        __ctrl.DataType = GetType(Integer)
        __ctrl.Visible = False
        Me.__BuildControl__control15(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As RadMenuItem
        Dim __ctrl As RadMenuItem
        __ctrl = New RadMenuItem()
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.FocusedCssClass = "BaseColor"
        __ctrl.Text = "Delete"
        __ctrl.ImageUrl = "~/images/black-delete-16.png"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: pointer;")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As RadMenuItemCollection)
        Dim __ctrl1 As RadMenuItem = Me.__BuildControl__control22()
        __ctrl.Add(__ctrl1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As RadMenuItem
        Dim __ctrl As RadMenuItem
        __ctrl = New RadMenuItem()
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.GroupSettings.OffsetY = 2
        __ctrl.GroupSettings.OffsetX = 1
        __ctrl.PostBack = False
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "height:18px; margin-top: -2px; cursor: pointer;")
        __ctrl.ImageUrl = "~/images/action3.png"
        __ctrl.HoveredImageUrl = "~/images/action3_hover.png"
        __ctrl.ExpandedImageUrl = "~/images/action3_expanded.png"
        __ctrl.Value = "RootMenu"
        Me.__BuildControl__control21(__ctrl.Items)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As RadMenuItemCollection)
        Dim __ctrl1 As RadMenuItem = Me.__BuildControl__control20()
        __ctrl.Add(__ctrl1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As RadMenu
        Dim __ctrl As RadMenu
        __ctrl = New RadMenu()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RadMenu1"
        __ctrl.Skin = "Metro"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "padding-left: 15px; z-index: 10;")
        __ctrl.OnClientItemClicking = "onGridMenuClicked"
        __ctrl.BorderColor = System.Drawing.Color.Transparent
        __ctrl.BackColor = System.Drawing.Color.Transparent
        __ctrl.ForeColor = System.Drawing.Color.Transparent
        __ctrl.ClickToOpen = True
        __ctrl.ExpandAnimation.Duration = 1
        __ctrl.CollapseAnimation.Duration = 1
        Me.__BuildControl__control19(__ctrl.Items)
        AddHandler __ctrl.ItemClick, AddressOf Me.RadMenu1_ItemClick
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As Control)
        Dim __ctrl1 As RadMenu
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        __ctrl1 = Me.__BuildControl__control18()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As GridTemplateColumn
        Dim __ctrl As GridTemplateColumn
        __ctrl = New GridTemplateColumn()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control17), Nothing)
        __ctrl.UniqueName = "ActionsColumn"
        __ctrl.HeaderText = "Actions"
        __ctrl.AllowFiltering = False
        __ctrl.HeaderStyle.HorizontalAlign = WebControls.HorizontalAlign.Center
        __ctrl.ItemStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
        Dim headerStyle As WebControls.TableItemStyle = __ctrl.HeaderStyle
        Dim columnWidth As WebControls.Unit = New WebControls.Unit(60.0R, WebControls.UnitType.Pixel)
        headerStyle.Width = columnWidth
        Dim itemStyle As WebControls.TableItemStyle = __ctrl.ItemStyle
        columnWidth = New WebControls.Unit(60.0R, WebControls.UnitType.Pixel)
        itemStyle.Width = columnWidth
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As DataBoundLiteralControl
        Dim __ctrl As DataBoundLiteralControl
        __ctrl = New DataBoundLiteralControl(1, 1)
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control26
        Return __ctrl
    End Function

    Public Sub __DataBind__control26(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, GridItem)
        target.SetDataBoundString(0, System.Convert.ToString(HttpUtility.HtmlEncode(Me.Eval("ADDomainNetBIOS")), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As WebControls.LinkButton
        Dim __ctrl As WebControls.LinkButton
        __ctrl = New WebControls.LinkButton()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "LinkButton1"
        __ctrl.CssClass = "GridHyperlink"
        __ctrl.CommandName = "EditADDomain"
        Dim __ctrl1 As DataBoundLiteralControl = Me.__BuildControl__control26()
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control25
        Return __ctrl
    End Function

    Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim dataBindingExpressionBuilderTarget As WebControls.LinkButton = CType(sender, WebControls.LinkButton)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, GridItem)
        dataBindingExpressionBuilderTarget.CommandArgument = System.Convert.ToString(Me.Eval("ADDomainID"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control24(ByVal __ctrl As Control)
        Dim __ctrl1 As WebControls.LinkButton
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        __ctrl1 = Me.__BuildControl__control25()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As GridTemplateColumn
        Dim __ctrl As GridTemplateColumn
        __ctrl = New GridTemplateColumn()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control24), Nothing)
        __ctrl.UniqueName = "ADDomainNetBIOS"
        __ctrl.DataField = "ADDomainNetBIOS"
        __ctrl.SortExpression = "ADDomainNetBIOS"
        __ctrl.HeaderText = "NetBIOS Name"
        __ctrl.HeaderStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
        __ctrl.ItemStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As DataBoundLiteralControl
        Dim __ctrl As DataBoundLiteralControl
        __ctrl = New DataBoundLiteralControl(1, 1)
        __ctrl.TemplateControl = Me
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control29
        Return __ctrl
    End Function

    Public Sub __DataBind__control29(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, GridItem)
        target.SetDataBoundString(0, System.Convert.ToString(HttpUtility.HtmlEncode(Me.Eval("FQDN")), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As Control)
        Dim __ctrl1 As DataBoundLiteralControl = Me.__BuildControl__control29()
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As GridTemplateColumn
        Dim __ctrl As GridTemplateColumn
        __ctrl = New GridTemplateColumn()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control28), Nothing)
        __ctrl.UniqueName = "FQDN"
        __ctrl.DataField = "FQDN"
        __ctrl.SortExpression = "FQDN"
        __ctrl.HeaderText = "FQDN"
        __ctrl.HeaderStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
        __ctrl.ItemStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As DataBoundLiteralControl
        Dim __ctrl As DataBoundLiteralControl
        __ctrl = New DataBoundLiteralControl(1, 1)
        __ctrl.TemplateControl = Me
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control32
        Return __ctrl
    End Function

    Public Sub __DataBind__control32(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, GridItem)
        target.SetDataBoundString(0, System.Convert.ToString(HttpUtility.HtmlEncode(Me.Eval("ADDomainLDAP")), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control31(ByVal __ctrl As Control)
        Dim __ctrl1 As DataBoundLiteralControl = Me.__BuildControl__control32()
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control33(ByVal __ctrl As WebControls.TableItemStyle)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As GridTemplateColumn
        Dim __ctrl As GridTemplateColumn
        __ctrl = New GridTemplateColumn()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control31), Nothing)
        __ctrl.DataField = "ADDomainLDAP"
        __ctrl.UniqueName = "ADDomainLDAP"
        __ctrl.SortExpression = "ADDomainLDAP"
        __ctrl.HeaderText = "LDAP Query String"
        __ctrl.DataType = GetType(String)
        Me.__BuildControl__control33(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As DataBoundLiteralControl
        Dim __ctrl As DataBoundLiteralControl
        __ctrl = New DataBoundLiteralControl(1, 1)
        __ctrl.TemplateControl = Me
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control36
        Return __ctrl
    End Function

    Public Sub __DataBind__control36(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As GridItem
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, GridItem)
        target.SetDataBoundString(0, System.Convert.ToString(HttpUtility.HtmlEncode(Me.Eval("PAReadUserID")), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control35(ByVal __ctrl As Control)
        Dim __ctrl1 As DataBoundLiteralControl = Me.__BuildControl__control36()
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As GridTemplateColumn
        Dim __ctrl As GridTemplateColumn
        __ctrl = New GridTemplateColumn()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control35), Nothing)
        __ctrl.UniqueName = "PAReadUserID"
        __ctrl.DataField = "PAReadUserID"
        __ctrl.SortExpression = "PAReadUserID"
        __ctrl.HeaderText = "Privileged Account"
        __ctrl.HeaderStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
        __ctrl.ItemStyle.HorizontalAlign = WebControls.HorizontalAlign.Left
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As GridColumnCollection)
        Dim __ctrl1 As GridTemplateColumn = Me.__BuildControl__control12()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As GridTemplateColumn = Me.__BuildControl__control16()
        __ctrl.Add(__ctrl2)
        Dim __ctrl3 As GridTemplateColumn = Me.__BuildControl__control23()
        __ctrl.Add(__ctrl3)
        Dim __ctrl4 As GridTemplateColumn = Me.__BuildControl__control27()
        __ctrl.Add(__ctrl4)
        Dim __ctrl5 As GridTemplateColumn = Me.__BuildControl__control30()
        __ctrl.Add(__ctrl5)
        Dim __ctrl6 As GridTemplateColumn = Me.__BuildControl__control34()
        __ctrl.Add(__ctrl6)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As GridTableView)
        Dim keyNames(1) As String
        keyNames(0) = "ADDomainID"
        keyNames(1) = "ADDomainNetBIOS"
        __ctrl.DataKeyNames = keyNames
        keyNames = New String(1) {}
        keyNames(0) = "ADDOmainID"
        keyNames(1) = "ADDomainNetBIOS"
        __ctrl.ClientDataKeyNames = keyNames
        __ctrl.AllowFilteringByColumn = False
        __ctrl.PagerStyle.Mode = GridPagerMode.Advanced
        Me.__BuildControl__control11(__ctrl.Columns)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control37(ByVal __ctrl As GridGroupingSettings)
        __ctrl.CaseSensitive = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control39(ByVal __ctrl As GridSelecting)
        __ctrl.AllowRowSelect = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control40(ByVal __ctrl As GridResizing)
        __ctrl.AllowResizeToFit = True
        __ctrl.AllowColumnResize = True
        __ctrl.AllowRowResize = False
        __ctrl.ResizeGridOnColumnResize = False
        __ctrl.ClipCellContentOnResize = False
        __ctrl.EnableRealTimeResize = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control38(ByVal __ctrl As GridClientSettings)
        __ctrl.AllowColumnsReorder = True
        __ctrl.ReorderColumnsOnClient = False
        __ctrl.ColumnsReorderMethod = GridClientSettings.GridColumnsReorderMethod.Reorder
        __ctrl.EnableRowHoverStyle = True
        Me.__BuildControl__control39(__ctrl.Selecting)
        Me.__BuildControl__control40(__ctrl.Resizing)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control42(ByVal __ctrl As AnimationSettings)
        __ctrl.Type = AnimationType.OutQuint
        __ctrl.Duration = 200
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control41(ByVal __ctrl As GridFilterMenu)
        __ctrl.Skin = "Metro"
        __ctrl.EnableTheming = True
        Me.__BuildControl__control42(__ctrl.CollapseAnimation)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRadGrid1() As RadGrid
        Dim __ctrl As RadGrid
        __ctrl = New RadGrid()
        Me.RadGrid1 = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "RadGrid1"
        __ctrl.AllowPaging = True
        __ctrl.AllowSorting = True
        __ctrl.Skin = "Metro"
        __ctrl.AutoGenerateColumns = False
        CType(__ctrl, IAttributeAccessor).SetAttribute("AllowColumnResize", "True")
        __ctrl.PageSize = 10
        __ctrl.ShowStatusBar = True
        __ctrl.EnableLinqExpressions = False
        Me.__BuildControl__control10(__ctrl.MasterTableView)
        Me.__BuildControl__control37(__ctrl.GroupingSettings)
        Me.__BuildControl__control38(__ctrl.ClientSettings)
        Me.__BuildControl__control41(__ctrl.FilterMenu)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlAddButton() As WebControls.LinkButton
        Dim __ctrl As WebControls.LinkButton
        __ctrl = New WebControls.LinkButton()
        Me.AddButton = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "AddButton"
        __ctrl.CssClass = "stLink"
        __ctrl.CausesValidation = False
        __ctrl.ToolTip = "Add a new Active Directory Domain"
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl("Add"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As RadComboBoxItem
        Dim __ctrl As RadComboBoxItem
        __ctrl = New RadComboBoxItem()
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.Text = "Grid Layout Actions..."
        __ctrl.Font.Italic = True
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As RadComboBoxItem
        Dim __ctrl As RadComboBoxItem
        __ctrl = New RadComboBoxItem()
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.Text = "Save Grid Layout"
        __ctrl.Value = "Save"
        __ctrl.ImageUrl = "/images/black-save-16.png"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As RadComboBoxItem
        Dim __ctrl As RadComboBoxItem
        __ctrl = New RadComboBoxItem()
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.Text = "Reset to 10 Records"
        __ctrl.Value = "10"
        __ctrl.ImageUrl = "/images/black-bars-10-16.png"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As RadComboBoxItem
        Dim __ctrl As RadComboBoxItem
        __ctrl = New RadComboBoxItem()
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.Text = "Reset to 20 Records"
        __ctrl.Value = "20"
        __ctrl.ImageUrl = "/images/black-bars-20-16.png"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As RadComboBoxItem
        Dim __ctrl As RadComboBoxItem
        __ctrl = New RadComboBoxItem()
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.Text = "Reset to 30 Records"
        __ctrl.Value = "30"
        __ctrl.ImageUrl = "/images/black-bars-30-16.png"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As RadComboBoxItem
        Dim __ctrl As RadComboBoxItem
        __ctrl = New RadComboBoxItem()
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.Text = "Reset to 40 Records"
        __ctrl.Value = "40"
        __ctrl.ImageUrl = "/images/black-bars-40-16.png"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As RadComboBoxItem
        Dim __ctrl As RadComboBoxItem
        __ctrl = New RadComboBoxItem()
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.Text = "Reset to 50 Records"
        __ctrl.Value = "50"
        __ctrl.ImageUrl = "/images/black-bars-50-16.png"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As RadComboBoxItem
        Dim __ctrl As RadComboBoxItem
        __ctrl = New RadComboBoxItem()
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.Text = "Reset to All Records"
        __ctrl.Value = "0"
        __ctrl.ImageUrl = "/images/black-bars-all-16.png"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control43(ByVal __ctrl As RadComboBoxItemCollection)
        Dim __ctrl1 As RadComboBoxItem = Me.__BuildControl__control44()
        __ctrl.Add(__ctrl1)
        Dim __ctrl2 As RadComboBoxItem = Me.__BuildControl__control45()
        __ctrl.Add(__ctrl2)
        Dim __ctrl3 As RadComboBoxItem = Me.__BuildControl__control46()
        __ctrl.Add(__ctrl3)
        Dim __ctrl4 As RadComboBoxItem = Me.__BuildControl__control47()
        __ctrl.Add(__ctrl4)
        Dim __ctrl5 As RadComboBoxItem = Me.__BuildControl__control48()
        __ctrl.Add(__ctrl5)
        Dim __ctrl6 As RadComboBoxItem = Me.__BuildControl__control49()
        __ctrl.Add(__ctrl6)
        Dim __ctrl7 As RadComboBoxItem = Me.__BuildControl__control50()
        __ctrl.Add(__ctrl7)
        Dim __ctrl8 As RadComboBoxItem = Me.__BuildControl__control51()
        __ctrl.Add(__ctrl8)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlGridActionsComboBox() As RadComboBox
        Dim __ctrl As RadComboBox
        __ctrl = New RadComboBox()
        Me.GridActionsComboBox = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "GridActionsComboBox"
        __ctrl.Skin = "Metro"
        Dim comboWidth As WebControls.Unit = New WebControls.Unit(160.0R, WebControls.UnitType.Pixel)
        __ctrl.Width = comboWidth
        __ctrl.AutoPostBack = True
        __ctrl.OnClientSelectedIndexChanging = "GridActionsIndexChanging"
        Me.__BuildControl__control43(__ctrl.Items)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlGridActions() As HtmlControls.HtmlGenericControl
        Dim __ctrl As HtmlControls.HtmlGenericControl
        __ctrl = New HtmlControls.HtmlGenericControl("div")
        Me.GridActions = __ctrl
        __ctrl.ID = "GridActions"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:inline;")
        Dim __ctrl1 As RadComboBox
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        __ctrl1 = Me.__BuildControlGridActionsComboBox()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMainPanel() As RadAjaxPanel
        Dim __ctrl As RadAjaxPanel
        __ctrl = New RadAjaxPanel()
        Me.MainPanel = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "MainPanel"
        Dim __ctrl1 As WebControls.Image
        Dim __ctrl2 As HtmlControls.HtmlGenericControl
        Dim __ctrl3 As RadGrid
        Dim __ctrl4 As WebControls.LinkButton
        Dim __ctrl5 As HtmlControls.HtmlGenericControl
        Dim __parser As IParserAccessor
        Dim panelSize As WebControls.Unit = New WebControls.Unit(100.0R, WebControls.UnitType.Percentage)
        __ctrl.Width = panelSize
        panelSize = New WebControls.Unit(100.0R, WebControls.UnitType.Percentage)
        __ctrl.Height = panelSize
        __ctrl.CssClass = "mainPanel"
        __parser = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf & "            <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf & "         <div class=""title"">"))
        __ctrl1 = Me.__BuildControlImage2()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New LiteralControl("&nbsp;Active Directory Domains</div> " & vbCrLf & "    <div class=""line"" style=""width: 240px;""></div>  " & vbCrLf & "    "))
        __ctrl2 = Me.__BuildControlADAuthentication()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "      <br />" & vbCrLf & vbCrLf & "     "))
        __ctrl3 = Me.__BuildControlRadGrid1()
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div style=""margin-top: 8px;"">" & vbCrLf & "    "))
        __ctrl4 = Me.__BuildControlAddButton()
        __parser.AddParsedSubObject(__ctrl4)
        __parser.AddParsedSubObject(New LiteralControl("&nbsp;|&nbsp;" & vbCrLf & "    "))
        __ctrl5 = Me.__BuildControlGridActions()
        __parser.AddParsedSubObject(__ctrl5)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    </div>" & vbCrLf & "            </div>" & vbCrLf & "    "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlControls.HtmlForm
        Dim __ctrl As HtmlControls.HtmlForm
        __ctrl = New HtmlControls.HtmlForm()
        Me.form1 = __ctrl
        __ctrl.ID = "form1"
        Dim __ctrl1 As RadScriptManager
        Dim __ctrl2 As RadAjaxManager
        Dim __ctrl3 As RadAjaxPanel
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     "))
        __ctrl1 = Me.__BuildControlRadScriptManager1()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        __ctrl2 = Me.__BuildControlRadAjaxManager1()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "        "))
        __ctrl3 = Me.__BuildControlMainPanel()
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    " & vbCrLf & vbCrLf & "    "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As admin_passwordresetportal_addomains_default_aspx)
        __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
        Me.InitializeCulture()
        Dim __ctrl1 As HtmlControls.HtmlHead
        Dim __ctrl2 As HtmlControls.HtmlForm
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        __ctrl1 = Me.__BuildControlHead1()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        __ctrl2 = Me.__BuildControlform1()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>"))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 1569702476
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

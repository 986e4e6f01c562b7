' Lists Active Directory domains for the password reset portal in a Telerik grid and routes row
' actions to add, edit and delete. Every request first checks the session and the "PR Active
' Directory Domains" security-admin role. First loads also apply saved grid settings, and disable
' the add and layout controls when the session's PassiveNode flag is True. NeedDataSource supplies
' rows and ItemDataBound stamps each row's menu with its keys. RadMenu1_ItemClick reads those keys
' back to delete a domain.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Runtime.InteropServices
Imports Telerik.Web.UI
Imports Passwordstate

Partial Class admin_passwordresetportal_addomains_default
    Inherits System.Web.UI.Page

    Public Const LOGON32_LOGON_INTERACTIVE As Integer = 2
    Public Const LOGON32_LOGON_NETWORK As Integer = 3
    Public Const LOGON32_LOGON_BATCH As Integer = 4
    Public Const LOGON32_LOGON_SERVICE As Integer = 5
    Public Const LOGON32_LOGON_UNLOCK As Integer = 7
    Public Const LOGON32_LOGON_NETWORK_CLEARTEXT As Integer = 8
    Public Const LOGON32_LOGON_NEW_CREDENTIALS As Integer = 9

    Public Const LOGON32_PROVIDER_DEFAULT As Integer = 0
    Public Const LOGON32_PROVIDER_WINNT35 As Integer = 1
    Public Const LOGON32_PROVIDER_WINNT40 As Integer = 2
    Public Const LOGON32_PROVIDER_WINNT50 As Integer = 3

    ''' <summary>
    ''' P/Invoke to the Win32 LogonUser API; SetLastError lets Marshal.GetLastWin32Error report why
    ''' a zero return failed.
    ''' </summary>
    <DllImport("advapi32.DLL", EntryPoint:="LogonUser", SetLastError:=True)>
    Public Shared Function LogonUser(ByVal lpszUserName As String, ByVal lpszDomain As String, ByVal lpszPassword As String, ByVal dwLogonType As Integer, ByVal dwLogonProvider As Integer, ByRef phToken As IntPtr) As Integer

    End Function

    Protected Sub Page_Init(sender As Object, e As EventArgs) Handles Me.Init
        ' RadGrid1_ItemDataBound has no Handles clause, so this line is its only wiring; attaching
        ' at Init puts it in place before any binding.
        AddHandler RadGrid1.ItemDataBound, AddressOf RadGrid1_ItemDataBound
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

        ' Runs on postbacks too, so the event handlers below are also guarded; Redirect with True
        ' ends the response before anything else runs.
        If SecurityAdmin.QueryIfSecurityAdminRole("PR Active Directory Domains") = False Then
            Response.Redirect("/error/nonsecurityadmin.aspx", True)
        End If

        If Not Page.IsPostBack Then

            litHead.Text = Environment.NewLine & Common.ReturnCSSStyling()

            GridSetting.LoadGridSettings("PR_ADDomains", Session("ScreenResolution"), RadGrid1)

            If Session("PassiveNode") = True Then

                GridActionsComboBox.Enabled = False

                AddButton.Enabled = False
                ' Clearing the client script stops the disabled link from still running its
                ' browser-side action.
                AddButton.OnClientClick = vbNullString
                AddButton.CssClass = "stLink_Disabled"

            End If

        End If

    End Sub

    Protected Sub AddButton_Click(sender As Object, e As EventArgs) Handles AddButton.Click

        Response.Redirect("add.aspx")

    End Sub

    Protected Sub RadGrid1_ItemCommand(source As Object, e As GridCommandEventArgs) Handles RadGrid1.ItemCommand

        If e.CommandName = "EditADDomain" Then
            Response.Redirect("edit.aspx?ADDomainID=" & e.CommandArgument)
        End If

    End Sub

    Protected Sub GridActionsComboBox_SelectedIndexChanged(sender As Object, e As RadComboBoxSelectedIndexChangedEventArgs) Handles GridActionsComboBox.SelectedIndexChanged

        Dim val As String = GridActionsComboBox.SelectedValue

        ' "0" turns paging off, "Save" keeps the current page size, and any other value is used as
        ' the page size, e.g. "50" shows 50 rows per page.
        If val = "0" Then
            RadGrid1.AllowPaging = False
        ElseIf val = "Save" Then
            val = RadGrid1.PageSize
        Else
            RadGrid1.AllowPaging = True
            RadGrid1.PageSize = val
        End If

        GridSetting.SaveGridSettings("PR_ADDomains", Session("ScreenResolution"), RadGrid1, val)

        ' Returning to the first page avoids pointing past the last page when the page size grows.
        RadGrid1.CurrentPageIndex = 0
        RadGrid1.Rebind()
        ' Putting the prompt back as the selection lets the same action fire SelectedIndexChanged
        ' again later.
        GridActionsComboBox.SelectedValue = "Grid Layout Actions..."

        Dim sb As New System.Text.StringBuilder
        sb.Append("displayPopupMessage('Grid Settings Successfully Saved.');")
        ScriptManager.RegisterStartupScript(Me, Me.GetType(), "runJavaScript", sb.ToString, True)

    End Sub

    Protected Sub RadMenu1_ItemClick(sender As Object, e As RadMenuEventArgs)

        Dim selectedValue As String = e.Item.Value
        Dim objArray() As String = selectedValue.Split(ChrW(191))
        Dim menuItemName As String = e.Item.Text

        ' Dispatches on the item text because the value carries the row keys rather than the
        ' action.
        If menuItemName = "Delete" Then

            ' objArray(0) is the ADDomainID part of the stamped value.
            PasswordResetPortal.ActiveDirectory.DeleteADDomain(objArray(0))
            ' Rebind raises NeedDataSource again, so the deleted domain disappears from the grid.
            RadGrid1.Rebind()

            Dim sb As New System.Text.StringBuilder
            sb.Append("displayPopupMessage('Active Directory Domain Successfully Deleted');")
            ScriptManager.RegisterStartupScript(Me, Me.GetType(), "runJavaScript", sb.ToString, True)

        End If

    End Sub

    Protected Sub RadGrid1_NeedDataSource(ByVal source As Object, ByVal e As Telerik.Web.UI.GridNeedDataSourceEventArgs) Handles RadGrid1.NeedDataSource

        RadGrid1.DataSource = PasswordResetPortal.ActiveDirectory.QueryADDomains("")

    End Sub

    Protected Sub RadGrid1_ItemDataBound(sender As Object, e As GridItemEventArgs)

        ' Each row's menu items carry "<ADDomainID>¿<ADDomainNetBIOS>", the fields RadMenu1_ItemClick
        ' and the client confirmation split on ChrW(191).
        If TypeOf e.Item Is GridDataItem Then
            Dim item As GridDataItem = e.Item
            Dim menu As RadMenu = item.FindControl("RadMenu1")
            For Each menuItem As RadMenuItem In menu.GetAllItems()
                ' Every item in the row's menu gets the same value, so any of them can identify
                ' the row.
                menuItem.Value = item.GetDataKeyValue("ADDomainID") & ChrW(191) & item.GetDataKeyValue("ADDomainNetBIOS")
            Next
        End If

    End Sub

End Class

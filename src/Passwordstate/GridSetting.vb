Namespace Passwordstate

    ''' <summary>
    ''' Each user's page size for a grid at a screen resolution: 0 for no paging, else rows a page.
    ''' </summary>
    Public Class GridSetting

        ''' <summary>Applies the signed-in user's stored page size to the grid; with none stored the grid stays as it is.</summary>
        Public Shared Sub LoadGridSettings(gridName As String, screenResolution As String, grid As Telerik.Web.UI.RadGrid)
            Dim stored As DataTable = Database.Query("SELECT PageSize FROM GridSettings WHERE UserID = @p0 AND GridName = @p1 AND ScreenResolution = @p2",
                                                     HttpContext.Current.Session("UserID"), gridName, If(screenResolution, ""))
            If stored.Rows.Count = 0 Then Return
            Dim pageSize As Integer = stored.Rows(0)("PageSize")
            grid.AllowPaging = pageSize <> 0
            If pageSize <> 0 Then grid.PageSize = pageSize
        End Sub

        ''' <summary>Stores pageSize for the signed-in user, replacing the one stored before.</summary>
        Public Shared Sub SaveGridSettings(gridName As String, screenResolution As String, grid As Telerik.Web.UI.RadGrid, pageSize As Integer)
            Database.Query("INSERT OR REPLACE INTO GridSettings (UserID, GridName, ScreenResolution, PageSize) VALUES (@p0, @p1, @p2, @p3)",
                           HttpContext.Current.Session("UserID"), gridName, If(screenResolution, ""), pageSize)
        End Sub

    End Class

End Namespace

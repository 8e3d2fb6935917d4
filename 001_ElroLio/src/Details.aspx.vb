' Displays one record of the Dynamic Data table that DetailsDataSource resolves. The page is
' titled after that table and links back to its list page, and a delete that succeeded or whose
' error was handled returns there as well.
Imports System.Web.DynamicData
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class Details
    Inherits System.Web.UI.Page

    Protected table As MetaTable

    Protected Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs)
        DynamicDataManager1.RegisterControl(DetailsView1)
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        table = DetailsDataSource.GetTable()
        Title = table.DisplayName
        DetailsDataSource.Include = table.ForeignKeyColumnsNames
        ListHyperLink.NavigateUrl = table.ListActionPath
    End Sub

    Protected Sub DetailsView1_ItemDeleted(ByVal sender As Object, ByVal e As DetailsViewDeletedEventArgs)
        ' A failed delete that nobody handled skips the redirect, so the user stays on the page
        ' and the error is not lost.
        If e.Exception Is Nothing OrElse e.ExceptionHandled Then
            Response.Redirect(table.ListActionPath)
        End If
    End Sub

End Class

' Edits one record of the table that DetailsDataSource resolves and titles the page after it.
' Page_Load must set the table field before either handler runs, because both Cancel and a
' completed update redirect to that table's list page.
Imports System.Web.DynamicData
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class Edit
    Inherits System.Web.UI.Page

    Protected table As MetaTable

    Protected Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs)
        DynamicDataManager1.RegisterControl(DetailsView1)
    End Sub


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        table = DetailsDataSource.GetTable()
        Title = table.DisplayName
        DetailsDataSource.Include = table.ForeignKeyColumnsNames
    End Sub

    Protected Sub DetailsView1_ItemCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.DetailsViewCommandEventArgs)
        ' Cancel leaves without saving; other commands such as Update fall through to the data
        ' source.
        If e.CommandName = DataControlCommands.CancelCommandName Then
            Response.Redirect(table.ListActionPath)
        End If
    End Sub

    Protected Sub DetailsView1_ItemUpdated(ByVal sender As Object, ByVal e As DetailsViewUpdatedEventArgs)
        ' An unhandled update error skips the redirect and keeps the user on the edit page.
        If e.Exception Is Nothing OrElse e.ExceptionHandled Then
            Response.Redirect(table.ListActionPath)
        End If
    End Sub

End Class

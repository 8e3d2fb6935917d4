''' <summary>A link to a page action (Edit, Details) of the route's table for the row being bound.</summary>
Public Class ActionHyperLink
    Inherits HyperLink

    Public Property Action As String

    Protected Overrides Sub OnDataBinding(ByVal e As EventArgs)
        MyBase.OnDataBinding(e)
        NavigateUrl = DynamicDataRouteHandler.GetRequestMetaTable(Context).GetActionPath(Action, Page.GetDataItem())
    End Sub
End Class

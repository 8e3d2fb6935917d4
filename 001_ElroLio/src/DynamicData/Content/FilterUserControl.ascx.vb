''' <summary>
''' Filters the list on one foreign key column: "All" or one parent row. The first choice comes from
''' the query string (a children link), e.g. ?publishers.pub_id=0736.
''' </summary>
Public Class FilterUserControl
    Inherits FilterUserControlBase

    Public Event SelectedIndexChanged As EventHandler

    Protected Label1 As Label
    Protected DropDownList1 As DropDownList

    Public Overrides ReadOnly Property SelectedValue As String
        Get
            Return DropDownList1.SelectedValue
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As EventArgs)
        Dim column As MetaColumn = DynamicDataRouteHandler.GetRequestMetaTable(Context).GetColumn(DataField)
        Label1.Text = column.DisplayName
        If Not IsPostBack Then
            DropDownList1.Items.Add(New ListItem("All", ""))
            ParentRows.Fill(DropDownList1, column)
            Dim initial As String = Request.QueryString(column.Provider.Association.ForeignKeyNames(0))
            If DropDownList1.Items.FindByValue(If(initial, "")) IsNot Nothing Then DropDownList1.SelectedValue = initial
        End If
    End Sub

    Protected Sub DropDownList1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent SelectedIndexChanged(Me, e)
    End Sub
End Class

''' <summary>Shows the parent row of a foreign key as a link to its Details page.</summary>
Public Class ForeignKeyField
    Inherits FieldTemplateUserControl

    Protected HyperLink1 As HyperLink

    Protected Overrides Sub OnDataBinding(ByVal e As EventArgs)
        MyBase.OnDataBinding(e)
        Dim parent As Object = DataBinder.GetPropertyValue(Row, Column.Name)
        If parent IsNot Nothing Then
            Dim parentTable As MetaTable = ParentRows.TableOf(Column)
            HyperLink1.Text = HttpUtility.HtmlEncode(parentTable.GetDisplayString(parent))
            HyperLink1.NavigateUrl = parentTable.GetActionPath(PageAction.Details, parent)
        End If
    End Sub

    Protected Overrides Sub ExtractValues(ByVal dictionary As IOrderedDictionary)
    End Sub
End Class

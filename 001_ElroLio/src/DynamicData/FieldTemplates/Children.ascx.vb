''' <summary>Links to the List page of the child rows, filtered on this row.</summary>
Public Class ChildrenField
    Inherits FieldTemplateUserControl

    Protected HyperLink1 As HyperLink

    Protected Overrides Sub OnDataBinding(ByVal e As EventArgs)
        MyBase.OnDataBinding(e)
        Dim childTable As MetaTable = ParentRows.TableOf(Column)
        HyperLink1.Text = "View " & childTable.DisplayName
        HyperLink1.NavigateUrl = childTable.ListActionPath & "?" & Column.Provider.Association.ForeignKeyNames(0) & "=" &
            HttpUtility.UrlEncode(Table.GetPrimaryKeyString(Row))
    End Sub

    Protected Overrides Sub ExtractValues(ByVal dictionary As IOrderedDictionary)
    End Sub
End Class

''' <summary>Chooses the parent row of a foreign key from a drop-down list; the value is the parent's key.</summary>
Public Class ForeignKeyEditField
    Inherits FieldTemplateUserControl

    Protected DropDownList1 As DropDownList

    Protected Overrides Sub OnDataBinding(ByVal e As EventArgs)
        MyBase.OnDataBinding(e)
        DropDownList1.Items.Clear()
        If Not Column.IsRequired Then DropDownList1.Items.Add(New ListItem("[Not Set]", ""))
        ParentRows.Fill(DropDownList1, Column)
        Dim parent As Object = If(Row Is Nothing, Nothing, DataBinder.GetPropertyValue(Row, Column.Name))
        If parent IsNot Nothing Then DropDownList1.SelectedValue = ParentRows.TableOf(Column).GetPrimaryKeyString(parent)
    End Sub

    Protected Overrides Sub ExtractValues(ByVal dictionary As IOrderedDictionary)
        dictionary(Column.Name) = DropDownList1.SelectedValue
    End Sub
End Class

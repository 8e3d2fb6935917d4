''' <summary>Edits or enters a yes/no column with a check box.</summary>
Public Class BooleanEditField
    Inherits FieldTemplateUserControl

    ''' <summary>
    ''' The check box is declared here and bound from the row's value below.
    ''' </summary>
    Protected CheckBox1 As CheckBox

    Protected Overrides Sub OnDataBinding(ByVal e As EventArgs)
        MyBase.OnDataBinding(e)
        ' With no row to bind, the box keeps its default; Equals(value, True) leaves it unchecked
        ' for Nothing or any non-True value.
        If Row IsNot Nothing Then CheckBox1.Checked = Equals(DataBinder.GetPropertyValue(Row, Column.Name), True)
    End Sub

    Protected Overrides Sub ExtractValues(ByVal dictionary As IOrderedDictionary)
        ' A Boolean is always written, so an unchecked box stores False instead of leaving the
        ' column out.
        dictionary(Column.Name) = CheckBox1.Checked
    End Sub
End Class

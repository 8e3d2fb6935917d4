''' <summary>Shows a yes/no column as a disabled check box.</summary>
Public Class BooleanField
    Inherits FieldTemplateUserControl

    Protected CheckBox1 As CheckBox

    Protected Overrides Sub OnDataBinding(ByVal e As EventArgs)
        MyBase.OnDataBinding(e)
        CheckBox1.Checked = Equals(DataBinder.GetPropertyValue(Row, Column.Name), True)
    End Sub

    Protected Overrides Sub ExtractValues(ByVal dictionary As IOrderedDictionary)
    End Sub
End Class

''' <summary>Shows a column's value as text.</summary>
Public Class TextField
    Inherits FieldTemplateUserControl

    Protected Literal1 As Literal

    Protected Overrides Sub OnDataBinding(ByVal e As EventArgs)
        MyBase.OnDataBinding(e)
        Dim value As Object = DataBinder.GetPropertyValue(Row, Column.Name)
        ' A Nothing value shows the column's NullDisplayText instead of calling ToString, so a
        ' missing value never throws here.
        Literal1.Text = If(value Is Nothing, Column.NullDisplayText, value.ToString())
    End Sub

    Protected Overrides Sub ExtractValues(ByVal dictionary As IOrderedDictionary)
    End Sub
End Class

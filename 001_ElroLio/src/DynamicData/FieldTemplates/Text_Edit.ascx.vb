''' <summary>Edits or enters a column's value in a text box; a required column refuses an empty one.</summary>
Public Class TextEditField
    Inherits FieldTemplateUserControl

    Protected TextBox1 As TextBox
    Protected RequiredFieldValidator1 As RequiredFieldValidator

    ''' <summary>
    ''' Validation and length settings are applied on every load.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ' The validator runs only for required columns, and its message names the column, e.g.
        ' "job_desc is required." for an empty job_desc.
        RequiredFieldValidator1.Enabled = Column.IsRequired
        RequiredFieldValidator1.ErrorMessage = Column.DisplayName & " is required."
        ' A length of zero or less leaves the box's own MaxLength as it is.
        If Column.MaxLength > 0 Then TextBox1.MaxLength = Column.MaxLength
    End Sub

    Protected Overrides Sub OnDataBinding(ByVal e As EventArgs)
        MyBase.OnDataBinding(e)
        ' With no row, the box keeps its current text.
        If Row IsNot Nothing Then
            Dim value As Object = DataBinder.GetPropertyValue(Row, Column.Name)
            TextBox1.Text = If(value Is Nothing, "", value.ToString())
        End If
    End Sub

    Protected Overrides Sub ExtractValues(ByVal dictionary As IOrderedDictionary)
        ' Empty text is still written as a string; only the validator above refuses it.
        dictionary(Column.Name) = TextBox1.Text
    End Sub
End Class

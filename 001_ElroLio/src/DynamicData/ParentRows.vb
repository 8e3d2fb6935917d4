''' <summary>The other table of a foreign key or children column, and its rows as list items.</summary>
Friend Module ParentRows
    Friend Function TableOf(ByVal column As MetaColumn) As MetaTable
        Return column.Model.GetTable(column.Provider.Association.ToTable.Name)
    End Function

    Friend Sub Fill(ByVal list As ListControl, ByVal column As MetaColumn)
        Dim parentTable As MetaTable = TableOf(column)
        For Each row As Object In parentTable.GetQuery()
            list.Items.Add(New ListItem(parentTable.GetDisplayString(row), parentTable.GetPrimaryKeyString(row)))
        Next
    End Sub
End Module

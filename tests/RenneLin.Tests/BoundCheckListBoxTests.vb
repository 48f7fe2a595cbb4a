Imports RenneLin.ListBox

<TestFixture>
Public Class BoundCheckListBoxTests

    <Test>
    Public Sub BindingATableChecksTheRowsWhoseCheckColumnIsTrue()
        Dim table As New DataTable()
        table.Columns.Add("Name", GetType(String))
        table.Columns.Add("Selected", GetType(Boolean))
        table.Rows.Add("Dropbox", False)
        table.Rows.Add("Yandex", True)
        table.Rows.Add("Zoho", DBNull.Value)

        Using form As New Form(), list As New BoundCheckListBox With {.CheckValueMember = "Selected", .DisplayMember = "Name"}
            form.Controls.Add(list)
            list.DataSource = table
            CollectionAssert.AreEqual({1}, list.CheckedIndices)
        End Using
    End Sub

End Class

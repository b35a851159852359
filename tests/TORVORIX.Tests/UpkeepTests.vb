''' <summary>The data upkeep screens, driven through their handlers on a new database.</summary>
Public Class UpkeepTests

    <Fact>
    Public Sub CategoriesAddsListsAndDeletes()
        If Remote.Elsewhere(Me) Then Return
        Ui.Run(Sub()
                   Dim frm As New Categories
                   frm.Show()
                   frm.txtCategory.Text = "Kid's Toys"
                   frm.btnAdd.PerformClick()
                   Assert.Equal(New Object() {"Kids Toys"}, frm.lstCategories.Items.Cast(Of Object)().ToArray())
                   frm.lstCategories.SelectedIndex = 0
                   frm.btnDelete.PerformClick()
                   Assert.Empty(frm.lstCategories.Items)
               End Sub)
        Assert.Equal({"Category added successfully", "Category deleted successfully", "There are no categories to display." & vbCrLf & vbCrLf & "Please ad a category"}, Ui.Messages)
        Assert.Equal(0L, Db.Scalar("SELECT COUNT(*) FROM tblCategory"))
    End Sub
End Class

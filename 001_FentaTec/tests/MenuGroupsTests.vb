''' <summary>
''' MainMenu's left menu under this machine's font: the form's AutoScale moves each group's items
''' down, and the group, expanded, still holds every one of them within its height; with all groups
''' expanded the pane scrolls, and no group lies under its scroll bar.
''' </summary>
Public Class MenuGroupsTests
    Inherits TestBase

    <Fact>
    Public Sub EveryGroupExpanded_HoldsAllItsItems()
        Dim menu As MainMenu = Forms.MainMenu
        menu.Show()
        For Each group As XPExplorerBar.Expando In menu.systemTaskPane.Expandos
            group.Collapsed = False
            Assert.True(group.Right <= menu.systemTaskPane.DisplayRectangle.Width, group.Text & " under the scroll bar")
            For Each item As Control In group.Items
                Assert.True(item.Bottom <= group.Height, group.Text & ": " & item.Text & " ends at " & item.Bottom & " of " & group.Height)
            Next
        Next
        salirclick()
        menu.Hide()
    End Sub
End Class

Imports System.Reflection

''' <summary>
''' MainMenu's left menu (XPExplorerBar's task pane): an item opens its screen, and a click on a
''' group's title bar runs the group's handler before the group expands, so the handler opens the
''' group's ready screen and collapses the others. Under this machine's font every item of an
''' expanded group stays within it, where it can be clicked.
''' </summary>
Public Class MenuTests
    Inherits TestBase

    <Fact>
    Public Sub ItemClientes_OpensClientes_AndTitleOfCompania_OpensRDYEmpresa()
        Dim menu As MainMenu = Forms.MainMenu
        menu.Show()
        Assert.False(menu.menu2.Collapsed)

        CType(menu.menu2.Items("d333"), Button).PerformClick()
        Assert.Equal("clientes", menu.TextBox1.Text)
        Assert.Contains(menu.MdiChildren, Function(f) f.Name = "clientes" AndAlso f.Visible)

        LeftClick(menu.menu1, 20, 10)
        Assert.Equal("RDYEmpresa", menu.TextBox1.Text)
        Assert.Contains(menu.MdiChildren, Function(f) f.Name = "RDYEmpresa" AndAlso f.Visible)
        Assert.DoesNotContain(menu.MdiChildren, Function(f) f.Name = "clientes")
        Assert.False(menu.menu1.Collapsed)
        Assert.True(menu.menu2.Collapsed)

        salirclick()
        menu.Hide()
    End Sub

    ''' <summary>
    ''' The form's AutoScale moves each group's items down, and the group, expanded, still holds every
    ''' one of them within its height; with all groups expanded the pane scrolls, and no group lies under
    ''' its scroll bar.
    ''' </summary>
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

    ''' <summary>A left button press and release at (x, y), through the control's own message handling.</summary>
    Private Shared Sub LeftClick(target As Control, x As Integer, y As Integer)
        Dim wndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim pos As New IntPtr((y << 16) Or x)
        wndProc.Invoke(target, New Object() {Message.Create(target.Handle, &H201, New IntPtr(1), pos)})
        wndProc.Invoke(target, New Object() {Message.Create(target.Handle, &H202, IntPtr.Zero, pos)})
    End Sub
End Class

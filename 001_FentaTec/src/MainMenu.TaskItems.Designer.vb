Partial Class MainMenu
    Inherits System.Windows.Forms.Form

    Private WithEvents d1 As XPExplorerBar.TaskItem
    Private WithEvents d2 As XPExplorerBar.TaskItem
    Private WithEvents d3 As XPExplorerBar.TaskItem
    Private WithEvents m6 As XPExplorerBar.TaskItem
    Private WithEvents d7 As XPExplorerBar.TaskItem
    Private WithEvents d8 As XPExplorerBar.TaskItem
    Private WithEvents d12 As XPExplorerBar.TaskItem
    Private WithEvents TaskItem13 As XPExplorerBar.TaskItem
End Class

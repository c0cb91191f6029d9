Partial Class MainMenu
    Inherits System.Windows.Forms.Form

    Private WithEvents TaskItem22 As XPExplorerBar.TaskItem
    Private WithEvents TaskItem29 As XPExplorerBar.TaskItem
    Public WithEvents menu1 As XPExplorerBar.Expando
    Public WithEvents menu2 As XPExplorerBar.Expando
    Public WithEvents menu3 As XPExplorerBar.Expando
    Public WithEvents menu4 As XPExplorerBar.Expando
    Public WithEvents menu5 As XPExplorerBar.Expando
    Public WithEvents menu6 As XPExplorerBar.Expando
    Public WithEvents menu7 As XPExplorerBar.Expando
    Public WithEvents menu8 As XPExplorerBar.Expando
End Class

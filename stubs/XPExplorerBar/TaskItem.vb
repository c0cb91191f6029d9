' Stand-in for XPExplorerBar's TaskItem (the library is not served and runs on Windows only).
' A flat, link-like Button, so that BackColor = Color.Transparent works under Mono.

Public Class TaskItem
    Inherits Button

    Public Sub New()
        FlatStyle = FlatStyle.Flat
        FlatAppearance.BorderSize = 0
        FlatAppearance.MouseOverBackColor = Color.Transparent
        FlatAppearance.MouseDownBackColor = Color.Transparent
        ForeColor = Color.FromArgb(33, 93, 198)
        Cursor = Cursors.Hand
        ImageAlign = ContentAlignment.MiddleLeft
        TextImageRelation = TextImageRelation.ImageBeforeText
        TabStop = False
    End Sub

End Class

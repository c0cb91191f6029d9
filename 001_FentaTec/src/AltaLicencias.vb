''' <summary>
''' A licence of the ledger: Button1 saves a new one (altalicencia); shown by Licenciafill, only the
''' warranty licence can still be marked delivered (checkLICENCIAGARANTIA).
''' </summary>
Public Class AltaLicencias
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        altalicencia()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MainMenu.Button1.Enabled = True
        MainMenu.Button2.Enabled = True
        MainMenu.Button3.Enabled = False
        MainMenu.Button4.Enabled = True
        Me.Close()
    End Sub

    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        If CheckBox1.Checked Then checkLICENCIAGARANTIA()
    End Sub
End Class

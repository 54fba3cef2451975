''' <summary>
''' Offers two preset iTunes library paths read from its labels; either path button copies that path
''' into the main form's path box, warns the user to replace the placeholder username, marks the
''' iTunes step done on the main form, runs Check_ZuneEnabled and closes.
''' </summary>
Public Class iTuneHelpDialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Writes through frmMain's default form instance, so the main form's text changes
        ' directly.
        frmMain.txt_iTunesPath.Text = lblXP_Path.Text
        MsgBox("Be sure to replace ""username"" with your actual name back on the main form", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Edit the path")
        ' Set before Check_ZuneEnabled runs, so that call sees the iTunes step as done.
        frmMain.iTunesDone = True
        frmMain.Check_ZuneEnabled()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Mirrors Button1 but uses the Vista label's path.
        frmMain.txt_iTunesPath.Text = lbl_VistaPath.Text
        MsgBox("Be sure to replace ""username"" with your actual name back on the main form", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Edit the path")
        frmMain.iTunesDone = True
        frmMain.Check_ZuneEnabled()
        Me.Close()
    End Sub
End Class

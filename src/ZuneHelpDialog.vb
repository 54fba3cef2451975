''' <summary>
''' Offers two preset Zune folder paths, held in the XP and Vista labels; picking one writes it into
''' the main form's Zune folder box, sets its zuneDone flag, runs Check_iTunesEnable, then closes.
''' </summary>
Public Class ZuneHelpDialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Only OK sets a result; the path buttons close without one, so ShowDialog returns Cancel
        ' for them.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        frmMain.txtZUneFolderLoc.Text = lblXP_Path.Text
        MsgBox("Be sure to replace ""username"" with your actual name back on the main form", MsgBoxStyle.Exclamation, "Edit the path")
        frmMain.zuneDone = True
        frmMain.Check_iTunesEnable()
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Same steps as the XP button, using the Vista label's path instead.
        frmMain.txtZUneFolderLoc.Text = lbl_VistaPath.Text
        MsgBox("Be sure to replace ""username"" with your actual name back on the main form", MsgBoxStyle.Exclamation, "Edit the path")
        frmMain.zuneDone = True
        frmMain.Check_iTunesEnable()
        Me.Close()
    End Sub
End Class

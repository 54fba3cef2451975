<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboiTunesPlaylist = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtZunePlaylistName = New System.Windows.Forms.TextBox
        Me.btnMakeZunePlaylist = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btn_Open_iTunes = New System.Windows.Forms.Button
        Me.txt_iTunesPath = New System.Windows.Forms.TextBox
        Me.Open_iTunes = New System.Windows.Forms.OpenFileDialog
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtZUneFolderLoc = New System.Windows.Forms.TextBox
        Me.btn_FindZuneFolder = New System.Windows.Forms.Button
        Me.ZuneFolderLoc = New System.Windows.Forms.FolderBrowserDialog
        Me.btnExit = New System.Windows.Forms.Button
        Me.btn_Zune_Help = New System.Windows.Forms.Button
        Me.btn_iTune_Help = New System.Windows.Forms.Button
        Me.btnUpdatePlaylist = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 148)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select iTunes Playlist:"
        '
        'cboiTunesPlaylist
        '
        Me.cboiTunesPlaylist.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cboiTunesPlaylist.FormattingEnabled = True
        Me.cboiTunesPlaylist.Location = New System.Drawing.Point(159, 148)
        Me.cboiTunesPlaylist.Name = "cboiTunesPlaylist"
        Me.cboiTunesPlaylist.Size = New System.Drawing.Size(121, 150)
        Me.cboiTunesPlaylist.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 319)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Enter Zune Playlist Name"
        '
        'txtZunePlaylistName
        '
        Me.txtZunePlaylistName.Location = New System.Drawing.Point(159, 319)
        Me.txtZunePlaylistName.Name = "txtZunePlaylistName"
        Me.txtZunePlaylistName.Size = New System.Drawing.Size(121, 20)
        Me.txtZunePlaylistName.TabIndex = 3
        '
        'btnMakeZunePlaylist
        '
        Me.btnMakeZunePlaylist.Enabled = False
        Me.btnMakeZunePlaylist.Location = New System.Drawing.Point(17, 369)
        Me.btnMakeZunePlaylist.Name = "btnMakeZunePlaylist"
        Me.btnMakeZunePlaylist.Size = New System.Drawing.Size(123, 23)
        Me.btnMakeZunePlaylist.TabIndex = 4
        Me.btnMakeZunePlaylist.Text = "Create Zune Playlist"
        Me.btnMakeZunePlaylist.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Specify ""iTunes"" Playlist File:"
        '
        'btn_Open_iTunes
        '
        Me.btn_Open_iTunes.Location = New System.Drawing.Point(460, 38)
        Me.btn_Open_iTunes.Name = "btn_Open_iTunes"
        Me.btn_Open_iTunes.Size = New System.Drawing.Size(75, 23)
        Me.btn_Open_iTunes.TabIndex = 7
        Me.btn_Open_iTunes.Text = "Browse"
        Me.btn_Open_iTunes.UseVisualStyleBackColor = True
        '
        'txt_iTunesPath
        '
        Me.txt_iTunesPath.Location = New System.Drawing.Point(20, 40)
        Me.txt_iTunesPath.Name = "txt_iTunesPath"
        Me.txt_iTunesPath.Size = New System.Drawing.Size(434, 20)
        Me.txt_iTunesPath.TabIndex = 8
        '
        'Open_iTunes
        '
        Me.Open_iTunes.FileName = "OpenFileDialog1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Specify ""Zune"" Playlist Folder:"
        '
        'txtZUneFolderLoc
        '
        Me.txtZUneFolderLoc.Location = New System.Drawing.Point(23, 93)
        Me.txtZUneFolderLoc.Name = "txtZUneFolderLoc"
        Me.txtZUneFolderLoc.Size = New System.Drawing.Size(431, 20)
        Me.txtZUneFolderLoc.TabIndex = 10
        '
        'btn_FindZuneFolder
        '
        Me.btn_FindZuneFolder.Location = New System.Drawing.Point(460, 91)
        Me.btn_FindZuneFolder.Name = "btn_FindZuneFolder"
        Me.btn_FindZuneFolder.Size = New System.Drawing.Size(75, 23)
        Me.btn_FindZuneFolder.TabIndex = 11
        Me.btn_FindZuneFolder.Text = "Find"
        Me.btn_FindZuneFolder.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(500, 369)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 14
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btn_Zune_Help
        '
        Me.btn_Zune_Help.Image = My.Resources.Resources.help_16x16
        Me.btn_Zune_Help.Location = New System.Drawing.Point(541, 90)
        Me.btn_Zune_Help.Name = "btn_Zune_Help"
        Me.btn_Zune_Help.Size = New System.Drawing.Size(34, 24)
        Me.btn_Zune_Help.TabIndex = 13
        Me.btn_Zune_Help.UseVisualStyleBackColor = True
        '
        'btn_iTune_Help
        '
        Me.btn_iTune_Help.AutoSize = True
        Me.btn_iTune_Help.Image = My.Resources.Resources.help_16x16
        Me.btn_iTune_Help.Location = New System.Drawing.Point(541, 38)
        Me.btn_iTune_Help.Name = "btn_iTune_Help"
        Me.btn_iTune_Help.Size = New System.Drawing.Size(34, 24)
        Me.btn_iTune_Help.TabIndex = 12
        Me.btn_iTune_Help.UseVisualStyleBackColor = True
        '
        'btnUpdatePlaylist
        '
        Me.btnUpdatePlaylist.Location = New System.Drawing.Point(306, 148)
        Me.btnUpdatePlaylist.Name = "btnUpdatePlaylist"
        Me.btnUpdatePlaylist.Size = New System.Drawing.Size(95, 23)
        Me.btnUpdatePlaylist.TabIndex = 15
        Me.btnUpdatePlaylist.Text = "Update Playlist"
        Me.btnUpdatePlaylist.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 414)
        Me.Controls.Add(Me.btnUpdatePlaylist)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btn_Zune_Help)
        Me.Controls.Add(Me.btn_iTune_Help)
        Me.Controls.Add(Me.btn_FindZuneFolder)
        Me.Controls.Add(Me.txtZUneFolderLoc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_iTunesPath)
        Me.Controls.Add(Me.btn_Open_iTunes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnMakeZunePlaylist)
        Me.Controls.Add(Me.txtZunePlaylistName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboiTunesPlaylist)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmMain"
        Me.Text = "iTune to Zune Playlist Converter"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboiTunesPlaylist As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtZunePlaylistName As System.Windows.Forms.TextBox
    Friend WithEvents btnMakeZunePlaylist As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_Open_iTunes As System.Windows.Forms.Button
    Friend WithEvents txt_iTunesPath As System.Windows.Forms.TextBox
    Friend WithEvents Open_iTunes As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtZUneFolderLoc As System.Windows.Forms.TextBox
    Friend WithEvents btn_FindZuneFolder As System.Windows.Forms.Button
    Friend WithEvents ZuneFolderLoc As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btn_iTune_Help As System.Windows.Forms.Button
    Friend WithEvents btn_Zune_Help As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnUpdatePlaylist As System.Windows.Forms.Button

End Class

Imports System.Xml.Linq
Imports iTunes_Zune_Playlist

Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' The library has four tracks and two playlists. Party lists tracks 103, 104 and 101, which is
    ''' not track-ID order. Its locations span two drives and a double-slash share path, and two of
    ''' them have percent-encoded spaces. The Create test expects all of these decoded into plain
    ''' file paths.
    ''' </summary>
    Private Const LibraryXml As String =
        "<?xml version=""1.0"" encoding=""UTF-8""?>
<!DOCTYPE plist PUBLIC ""-//Apple Computer//DTD PLIST 1.0//EN"" ""http://www.apple.com/DTDs/PropertyList-1.0.dtd"">
<plist version=""1.0""><dict>
  <key>Tracks</key><dict>
    <key>101</key><dict><key>Track ID</key><integer>101</integer><key>Location</key><string>file://localhost/C:/Users/ann/Music/Band/First%20Song.mp3</string></dict>
    <key>102</key><dict><key>Track ID</key><integer>102</integer><key>Location</key><string>file://localhost/C:/Users/ann/Music/Band/Second.mp3</string></dict>
    <key>103</key><dict><key>Track ID</key><integer>103</integer><key>Location</key><string>file://localhost/D:/Other/Third.wma</string></dict>
    <key>104</key><dict><key>Track ID</key><integer>104</integer><key>Location</key><string>file://localhost//nas/Music/Fourth%20One.mp3</string></dict>
  </dict>
  <key>Playlists</key><array>
    <dict><key>Name</key><string>Library</string><key>Playlist ID</key><integer>1</integer>
      <key>Playlist Items</key><array><dict><key>Track ID</key><integer>101</integer></dict><dict><key>Track ID</key><integer>102</integer></dict></array></dict>
    <dict><key>Name</key><string>Party</string><key>Playlist ID</key><integer>2</integer>
      <key>Playlist Items</key><array><dict><key>Track ID</key><integer>103</integer></dict><dict><key>Track ID</key><integer>104</integer></dict><dict><key>Track ID</key><integer>101</integer></dict></array></dict>
  </array>
</dict></plist>"

    ''' <summary>
    ''' Field initializers run in declaration order, so this fresh random temp folder exists before
    ''' the library path below is built from it. Each test instance gets its own folder.
    ''' </summary>
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    Private ReadOnly library As String = Path.Combine(folder, "Library.xml")

    Public Sub New()
        ' xUnit creates a new class instance per test, so each test starts with an untouched copy
        ' of the library file.
        File.WriteAllText(library, LibraryXml)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The recursive delete also removes any playlist files a test wrote into the folder.
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>Runs a test on the main window as the program shows it, the default instance that the dialogs write to.</summary>
    Private Shared Sub WithMainForm(test As Action(Of frmMain))
        ' The My.Forms default instance is used because that is the window the help dialogs write
        ' to; a separately constructed frmMain would not receive their transfers.
        Dim form = iTunes_Zune_Playlist.My.MyProject.Forms.frmMain
        form.Show()
        Try
            test(form)
        Finally
            ' The open forms are copied to a list first, since disposing a form removes it from
            ' OpenForms during the loop. Once the default instance is disposed, My.Forms hands the
            ' next test a new one.
            For Each open In Application.OpenForms.Cast(Of Form)().ToList()
                open.Dispose()
            Next
        End Try
    End Sub

    Private Sub Browse(form As frmMain)
        ' The typed path answers the file dialog the click opens. Disposing ModalAnswers asserts
        ' its answer was used, so the test fails if no dialog appeared.
        Using New ModalAnswers(ModalAnswers.TypePath(library))
            form.btn_Open_iTunes.PerformClick()
        End Using
    End Sub

    Private Sub Find(form As frmMain)
        ' The folder choice is set on the form's own folder dialog component, and then the dialog
        ' is accepted as if OK were pressed.
        Using New ModalAnswers(Sub(dialog)
                                   form.ZuneFolderLoc.SelectedPath = folder
                                   dialog.AcceptButton.PerformClick()
                               End Sub)
            form.btn_FindZuneFolder.PerformClick()
        End Using
    End Sub

    ''' <summary>
    ''' Cast throws if the combo box ever holds items that are not strings.
    ''' </summary>
    Private Shared Function Items(form As frmMain) As String()
        Return form.cboiTunesPlaylist.Items.Cast(Of String)().ToArray()
    End Function

    <Fact>
    Public Sub Start_OpensTheDefaultFrmMain_AndExitClosesIt()
        ' Main runs the application's message loop and does not return until the program exits, so
        ' the checks run from a timer tick inside that loop.
        Dim shown As Form = Nothing
        Dim defaultInstance As frmMain = Nothing
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   timer.Stop()
                                   ' OpenForms(0) is the first window shown, which the test
                                   ' compares with the default instance after Main returns.
                                   shown = Application.OpenForms(0)
                                   defaultInstance = iTunes_Zune_Playlist.My.MyProject.Forms.frmMain
                                   ' If Exit did not end the message loop, Main would never return
                                   ' and the test would hang.
                                   defaultInstance.btnExit.PerformClick()
                               End Sub
        timer.Start()
        iTunes_Zune_Playlist.My.MyApplication.Main(New String() {})
        Assert.Same(defaultInstance, shown)
        Assert.True(shown.IsDisposed)
    End Sub

    <Fact>
    Public Sub HelpButtons_ShowTheHelpImage()
        ' Only checks that the embedded help image loads at 16 by 16 pixels.
        Dim image = iTunes_Zune_Playlist.My.Resources.help_16x16
        Assert.Equal(New Drawing.Size(16, 16), image.Size)
    End Sub

    <Fact>
    Public Sub Browse_FillsPathAndPlaylists()
        WithMainForm(Sub(form)
                         Browse(form)
                         Assert.Equal(library, form.txt_iTunesPath.Text)
                         ' Names appear in file order. Selecting the first one fills the name box,
                         ' but Create stays off because no folder is set yet.
                         Assert.Equal({"Library", "Party"}, Items(form))
                         Assert.Equal("Library", form.txtZunePlaylistName.Text)
                         Assert.False(form.btnMakeZunePlaylist.Enabled)
                     End Sub)
    End Sub

    <Fact>
    Public Sub Find_SetsFolderWithSeparator_AndCreateEnablesOnceBothAreSet()
        WithMainForm(Sub(form)
                         Find(form)
                         ' The folder chosen in the dialog is shown with a trailing backslash
                         ' added; FullName of the new directory has none.
                         Assert.Equal(folder & "\", form.txtZUneFolderLoc.Text)
                         Assert.False(form.btnMakeZunePlaylist.Enabled)
                         Browse(form)
                         ' Create is enabled only once both the folder step and the library step
                         ' have completed, here in folder-then-library order.
                         Assert.True(form.btnMakeZunePlaylist.Enabled)
                     End Sub)
    End Sub

    <Fact>
    Public Sub UpdatePlaylist_ReloadsTypedFile_AndRefusesMissingOne()
        WithMainForm(Sub(form)
                         ' Update reads the path typed in the box rather than going through the
                         ' file dialog.
                         form.txt_iTunesPath.Text = library
                         form.btnUpdatePlaylist.PerformClick()
                         Assert.Equal({"Library", "Party"}, Items(form))

                         ' For a file that does not exist, a message box captioned "Invalid File"
                         ' appears and the loaded playlists are left unchanged.
                         form.txt_iTunesPath.Text = Path.Combine(folder, "none.xml")
                         Using answers As New ModalAnswers(ModalAnswers.Ok)
                             form.btnUpdatePlaylist.PerformClick()
                             Assert.Equal({"Invalid File"}, answers.Captions)
                         End Using
                         Assert.Equal({"Library", "Party"}, Items(form))
                     End Sub)
    End Sub

    <Fact>
    Public Sub PickingPlaylist_CopiesItsName()
        WithMainForm(Sub(form)
                         Browse(form)
                         ' Index 1 is Party, second in file order.
                         form.cboiTunesPlaylist.SelectedIndex = 1
                         Assert.Equal("Party", form.txtZunePlaylistName.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub Create_WritesChosenPlaylistInOrder()
        WithMainForm(Sub(form)
                         Browse(form)
                         Find(form)
                         ' The separator-free folder is typed in, yet the playlist is still
                         ' expected directly inside that folder.
                         form.txtZUneFolderLoc.Text = folder
                         form.cboiTunesPlaylist.SelectedIndex = 1
                         form.txtZunePlaylistName.Text = "Road Trip"
                         Using answers As New ModalAnswers(ModalAnswers.Ok)
                             form.btnMakeZunePlaylist.PerformClick()
                             Assert.Equal({"Playlist Saved"}, answers.Captions)
                         End Using
                         ' The file is named after the typed playlist name with a .zpl extension.
                         Dim zpl = XDocument.Load(Path.Combine(folder, "Road Trip.zpl"))
                         Assert.Equal("Road Trip", zpl.Root.<head>.<title>.Value)
                         Assert.Equal({"D:\Other\Third.wma", "\\nas\Music\Fourth One.mp3", "C:\Users\ann\Music\Band\First Song.mp3"},
                                      zpl.Root...<media>.Select(Function(media) media.@src).ToArray())
                     End Sub)
    End Sub

    <Fact>
    Public Sub Create_RefusesMissingFileOrFolder()
        WithMainForm(Sub(form)
                         Browse(form)
                         Find(form)
                         form.txt_iTunesPath.Text = Path.Combine(folder, "none.xml")
                         form.txtZUneFolderLoc.Text = folder
                         ' Two Ok answers, one per refusal: the first click fails on the missing
                         ' library file, the second on the missing folder.
                         Using answers As New ModalAnswers(ModalAnswers.Ok, ModalAnswers.Ok)
                             form.btnMakeZunePlaylist.PerformClick()
                             form.txt_iTunesPath.Text = library
                             form.txtZUneFolderLoc.Text = Path.Combine(folder, "none")
                             form.btnMakeZunePlaylist.PerformClick()
                             Assert.Equal({"Invalid File", "Invalid Directory"}, answers.Captions)
                         End Using
                         ' Neither refused attempt may leave a playlist anywhere under the folder.
                         Assert.Empty(Directory.GetFiles(folder, "*.zpl", SearchOption.AllDirectories))
                     End Sub)
    End Sub

    ''' <summary>Each "Transfer to main form" of a help dialog copies its path into the box and closes; Close closes.</summary>
    Private Shared Sub TransferEachDefaultPath(openHelp As Button, box As TextBox)
        ' Each pair names a transfer button and the label whose text it copies, looked up by
        ' control name on the help dialog.
        For Each transfer In {({"Button1", "lblXP_Path"}), ({"Button2", "lbl_VistaPath"})}
            openHelp.PerformClick()
            ' The help window is shown without blocking the click, so it is taken as the most
            ' recently opened form.
            Dim help = Application.OpenForms.Cast(Of Form)().Last()
            Dim defaultPath = help.Controls(transfer(1)).Text
            Using answers As New ModalAnswers(ModalAnswers.Ok)
                CType(help.Controls(transfer(0)), Button).PerformClick()
                ' Transferring raises a message box captioned "Edit the path" before the help
                ' window closes.
                Assert.Equal({"Edit the path"}, answers.Captions)
            End Using
            Assert.Equal(defaultPath, box.Text)
            Assert.True(help.IsDisposed)
        Next
        openHelp.PerformClick()
        ' OK_Button closes the help window without transferring, leaving only the main window
        ' open.
        CType(Application.OpenForms.Cast(Of Form)().Last().Controls("OK_Button"), Button).PerformClick()
        Assert.Equal(1, Application.OpenForms.Count)
    End Sub

    <Fact>
    Public Sub ITunesHelp_TransfersEachDefaultPath()
        WithMainForm(Sub(form)
                         ' Marking the folder step as done lets a single transfer of the library
                         ' path enable Create.
                         form.zuneDone = True
                         TransferEachDefaultPath(form.btn_iTune_Help, form.txt_iTunesPath)
                         Assert.True(form.btnMakeZunePlaylist.Enabled)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ZuneHelp_TransfersEachDefaultPath()
        WithMainForm(Sub(form)
                         ' Marking the library step as done lets a single transfer of the folder
                         ' path enable Create.
                         form.iTunesDone = True
                         TransferEachDefaultPath(form.btn_Zune_Help, form.txtZUneFolderLoc)
                         Assert.True(form.btnMakeZunePlaylist.Enabled)
                     End Sub)
    End Sub
End Class

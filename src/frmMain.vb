''' <summary>
''' Converts one playlist from an XML property-list library into a SMIL-style .zpl playlist file
''' saved in a chosen folder. Loading a library through FillPlaylist stores the parsed root in a
''' shared field and fills the playlist combo box with playlist names. Choosing the library and
''' choosing the folder each set a done flag, and the create button is enabled once both have been
''' set. The create handler re-checks both paths, builds media entries through GetMediaElements,
''' which reads that shared field, and writes the file named after the playlist-name box.
''' </summary>
Public Class frmMain

    Private iTuneLib As XElement
    Private iTunesPath As String
    Private ZunePath As String

    Public Property iTunesDone() As Boolean = False
    Public Property zuneDone() As Boolean = False


    Private Sub btnMakeZunePlaylist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeZunePlaylist.Click

        ' Paths are re-read from the text boxes, so hand-typed values are validated here and not
        ' only dialog picks.
        iTunesPath = txt_iTunesPath.Text

        If My.Computer.FileSystem.FileExists(iTunesPath) = False Then
            MsgBox("The iTunes file you have defined does not exist.", MsgBoxStyle.OkOnly, "Invalid File")
            Exit Sub
        End If

        ZunePath = txtZUneFolderLoc.Text

        If My.Computer.FileSystem.DirectoryExists(ZunePath) = False Then
            MsgBox("The Zune directory you have defined does not exist.", MsgBoxStyle.OkOnly, "Invalid Directory")
            Exit Sub
        End If


        ' The generator, duration and rating meta values are fixed text; the item count, title
        ' and media list come from the chosen playlist.
        Dim media = GetMediaElements(cboiTunesPlaylist.SelectedItem).ToList()

        ' The media elements become children of seq, and itemCount is their number.
        Dim xDocument = _
            <?xml version="1.0"?>
            <?zpl version="2.0"?>
            <smil>
                <head>
                    <meta name="generator" content="Zune -- 2.1.888.2"/>
                    <meta name="itemCount" content=<%= media.Count %>/>
                    <meta name="totalDuration" content='553825'/>
                    <meta name="averageRating" content='0'/>
                    <title><%= txtZunePlaylistName.Text %></title>
                </head>
                <body>
                    <seq><%= media %></seq>
                </body>
            </smil>

        ' Path.Combine gives the same result whether or not the folder path ends with the
        ' backslash added when the folder is picked.
        xDocument.Save(System.IO.Path.Combine(ZunePath, txtZunePlaylistName.Text & ".zpl"))

        MsgBox("Zune playlist created", MsgBoxStyle.Information, "Playlist Saved")
    End Sub

    Function GetMediaElements(ByVal playListName As String) As IEnumerable(Of XElement)

        ' A playlist dict is found by its "Playlist ID" key, and its name is the first string
        ' sibling before that key; with duplicate names the first match wins, and with no match
        ' iTunePlaylist(0) throws.
        Dim iTunePlaylist = From key In iTuneLib...<key> _
                      Where key.Value = "Playlist ID" AndAlso key.ElementsBeforeSelf("string").Value = playListName _
                      Select key.Parent

        ' Each integer in the playlist's array is a track ID, matched against the keys of the
        ' nested track dict; the dict following the matching key is that track's record.
        Dim iTuneTrack = From mediaID In iTunePlaylist(0).<array>...<integer>, key In iTuneLib.<dict>.<dict>.<key> _
                           Where mediaID.Value = key.Value _
                           Select key.ElementsAfterSelf("dict")(0)

        Return From key In iTuneTrack.Elements("key") _
               Where key.Value = "Location" _
               Let location = key.ElementsAfterSelf("string").Value _
               Let firstColon = location.IndexOf(":") _
               Let index = location.IndexOf(":", firstColon + 1) _
               Let newLocation = If(index < 0, location.Replace("//localhost//", "//"), location.Substring(index - 1)) _
               Let file = New Uri(Uri.UnescapeDataString(newLocation)).LocalPath _
               Select <media src=<%= file %> tid=<%= System.Guid.NewGuid() %>/>


    End Function

    Private Sub cboiTunesPlaylist_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboiTunesPlaylist.SelectedIndexChanged
        ' Picking a playlist pre-fills the output name, which can still be edited.
        txtZunePlaylistName.Text = cboiTunesPlaylist.SelectedItem
    End Sub


    Private Sub btn_Open_iTunes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Open_iTunes.Click
        Dim result As DialogResult

        Open_iTunes.Title = "Find iTunes Playlist"
        Open_iTunes.FileName = ""
        Open_iTunes.Filter = "XML Files|*.xml|All Files|*.*"

        result = Open_iTunes.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            iTunesPath = Open_iTunes.FileName
            txt_iTunesPath.Text = iTunesPath
            FillPlaylist(iTunesPath)
            iTunesDone = True
            Check_ZuneEnabled()
        Else
            Exit Sub
        End If


    End Sub

    Private Sub btn_FindZuneFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_FindZuneFolder.Click
        Dim result As DialogResult

        ZuneFolderLoc.SelectedPath = ""

        result = ZuneFolderLoc.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            If ZuneFolderLoc.SelectedPath = "" Then
                Exit Sub
            Else
                ' A trailing backslash is appended before the path is shown and stored.
                ZunePath = ZuneFolderLoc.SelectedPath & "\"
                txtZUneFolderLoc.Text = ZunePath
                zuneDone = True
                ' Enables creation only if a library was loaded earlier. Check_ZuneEnabled does
                ' the same check from the other side.
                Check_iTunesEnable()
            End If

        Else
            Exit Sub

        End If
    End Sub

    Private Sub btn_iTune_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_iTune_Help.Click
        Dim iTuneHelp As New iTuneHelpDialog
        iTuneHelp.Show()
    End Sub

    Private Sub btn_Zune_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Zune_Help.Click
        Dim zune_help As New ZuneHelpDialog
        zune_help.Show()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        'dispose of the resources
        Me.Close()

    End Sub

    ''' <summary>
    ''' Reloads the library and the names list without changing either done flag.
    ''' </summary>
    Private Sub btnUpdatePlaylist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdatePlaylist.Click
        Dim iTunesFile As String = txt_iTunesPath.Text

        If My.Computer.FileSystem.FileExists(iTunesFile) = True Then
            FillPlaylist(iTunesFile)
        Else
            MsgBox("The iTunes file you have defined does not exist.", MsgBoxStyle.OkOnly, "Invalid File")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Ignoring the DTD and clearing the resolver keep the DOCTYPE from being fetched. Each load
    ''' replaces the shared library field, so creation uses the most recent file.
    ''' </summary>
    Private Sub FillPlaylist(ByVal iTunesPath As String)
        Dim settings As New System.Xml.XmlReaderSettings()
        settings.DtdProcessing = System.Xml.DtdProcessing.Ignore
        settings.XmlResolver = Nothing
        settings.IgnoreWhitespace = True
        Using reader = System.Xml.XmlReader.Create(iTunesPath, settings)
            iTuneLib = XElement.Load(reader)
        End Using

        Dim iTunesPList = From key In iTuneLib...<key> _
                      Where key.Value = "Playlist ID" _
                      Select key.ElementsBeforeSelf("string").Value

        cboiTunesPlaylist.DataSource = iTunesPList.ToList
    End Sub

    ''' <summary>
    ''' Only ever enables the button and never disables it.
    ''' </summary>
    Friend Sub Check_iTunesEnable()
        If iTunesDone = True Then
            btnMakeZunePlaylist.Enabled = True
        End If
    End Sub

    Friend Sub Check_ZuneEnabled()
        If zuneDone = True Then
            btnMakeZunePlaylist.Enabled = True
        End If
    End Sub
End Class

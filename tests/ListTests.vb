''' <summary>The list window: its tree, list playback while recording, and the saved list.</summary>
Public Class ListTests
    Inherits WindowTest

    <Fact>
    Public Sub TickingTheBoxOpensTheListWindowWithTheFolderTree()
        ' The tree's root is the folder that holds the song, so its node text is that folder's
        ' name, "music", as checked below.
        Dim song As String = Media("music/song.wav", 100)
        Seed("strListFolder", IO.Path.GetDirectoryName(song))
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                ' The asserts that follow expect ticking the box to show the list window and to
                ' lock out the first backing-track box, its browse button and the box itself.
                p.chkPlayList.Checked = True
                Dim list As frmPlayList = ListWindow()
                Assert.True(list.Visible)
                Assert.False(p.txtRef1.Enabled)
                Assert.False(p.btnRef1.Enabled)
                Assert.False(p.chkPlayList.Visible)
                ' frmPlayList_Load sets Left to the main window's Left plus Width, which is
                ' p.Right, and Top to the same Top.
                Assert.Equal(New Point(p.Right, p.Top), list.Location)

                Dim folder As TreeNode = list.TVW.Nodes(0)
                Assert.Equal("music", folder.Text)
                ' The folder node's Tag is a directory, so File.Exists fails and nothing is added;
                ' only the file node adds an item, leaving exactly one "name;path" entry.
                For Each node As TreeNode In {folder, folder.Nodes(0)}
                    Raise(list.TVW, "OnNodeMouseDoubleClick", New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 2, 0, 0))
                Next
                Assert.Equal({"song.wav;" & song}, list.LBX.Items.Cast(Of String)())
            End Sub)
    End Sub

    <Fact>
    Public Sub TheListPlaysItemAfterItemAndItsEndStopsTheRecording()
        Dim first As String = Media("first.wav", 700)
        Dim second As String = Media("second.wav", 700)
        Seed("intDispList", 1, "intAutoStop", 1, "strRecordFile", Temp("rec4.mp3"))
        Run(Sub()
                Dim p As frmPlayer = StartPlayer()
                Dim list As frmPlayList = ListWindow()
                ' Items take the "name;full path" form that WMP5_PlayStateChange splits on ";" to
                ' get the path it plays.
                list.LBX.Items.AddRange({"first.wav;" & first, "second.wav;" & second})
                Ctl(Of Button)(p, "btnStart").PerformClick()
                Assert.Equal(first, list.WMP5.URL)
                Assert.Equal(3, list.WMP5.playState)

                ' intSelIndex becomes 1 when the first item's end (state 8) moves the list on to
                ' the second item.
                Assert.True(WaitFor(Function() intSelIndex = 1))
                Assert.Equal(second, list.WMP5.URL)
                Assert.Equal(1, list.LBX.SelectedIndex)
                Assert.Equal(2, intWMPStatus)

                ' After the last item ends, blnPlay5 is cleared and, because auto-stop is 1 and
                ' the status is 2, frmPlayer.btnStop_Click finishes the recording ("Recording
                ' completed") and sets the status to 0.
                Assert.True(WaitFor(Function() intWMPStatus = 0, 8000))
                Assert.False(blnPlay5)
                Assert.Equal({"録音を完了しました。"}, Shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheListSavedAtExitComesBackWithTheListWindow()
        ' Items are joined with commas and written as Shift-JIS, matching how the list window
        ' reads them back and splits on ",".
        IO.File.WriteAllText(ListFile(), "a.mp3;/music/a.mp3,b.mp3;/music/b.mp3", Text.Encoding.GetEncoding("shift_jis"))
        Run(Sub()
                StartPlayer()
                ' frmPlayList_Load fills LBX from this file, so an empty list here means the
                ' window has not been loaded while intDispList is unset.
                Assert.Empty(ListWindow().LBX.Items)

                Seed("intDispList", 1)
                Dim p As frmPlayer = StartPlayer()
                Assert.True(p.chkPlayList.Checked)
                Assert.True(ListWindow().Visible)
                Assert.Equal({"a.mp3;/music/a.mp3", "b.mp3;/music/b.mp3"}, ListWindow().LBX.Items.Cast(Of String)())
            End Sub)
    End Sub
End Class

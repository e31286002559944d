''' <summary>
''' List window beside the main window. LBX holds items "name;full path", which play one after the
''' other in WMP5 while blnPlay5 is set.
''' </summary>
Public Class frmPlayList

    Private Sub frmPlayList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'メイン画面の右側に表示
        Me.Left = frmPlayer.Left + frmPlayer.Width
        Me.Top = frmPlayer.Top

        '対象ツリーの表示
        If strListFolder <> "" AndAlso System.IO.Directory.Exists(strListFolder) Then
            AddFolder(TVW.Nodes, strListFolder)
        End If

        '前回のリスト一覧を復元
        Dim strPlayListPath As String = Application.StartupPath & "\PlayList.txt"

        If System.IO.File.Exists(strPlayListPath) Then
            LBX.Items.AddRange(Split(System.IO.File.ReadAllText(strPlayListPath, System.Text.Encoding.GetEncoding("shift_jis")), ","))
        End If

    End Sub

    ' フォルダとその中のフォルダ、ファイルをツリーに加える（Tag はフルパス）
    Private Sub AddFolder(ByVal nodes As TreeNodeCollection, ByVal strFolder As String)

        Dim node As TreeNode = nodes.Add(System.IO.Path.GetFileName(strFolder))
        node.Tag = strFolder

        Try
            For Each strSub As String In System.IO.Directory.GetDirectories(strFolder)
                AddFolder(node.Nodes, strSub)
            Next
            For Each strFile As String In System.IO.Directory.GetFiles(strFolder)
                node.Nodes.Add(System.IO.Path.GetFileName(strFile)).Tag = strFile
            Next
        Catch
        End Try

    End Sub

    Private Sub TVW_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TVW.NodeMouseDoubleClick

        'ファイルをリストの最後に追加
        If System.IO.File.Exists(e.Node.Tag) Then
            LBX.Items.Add(e.Node.Text & ";" & e.Node.Tag)
        End If

    End Sub

    Private Sub WMP5_PlayStateChange(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles WMP5.PlayStateChange

        ' Playstate 8 is "media ended".
        If e.newState <> 8 Or blnPlay5 = False Then
            Exit Sub
        End If

        If intSelIndex + 1 < LBX.Items.Count Then

            '次の項目を再生する
            intSelIndex = intSelIndex + 1
            LBX.SelectedIndex = intSelIndex

            WMP5.URL = Split(LBX.Items(intSelIndex), ";")(1)
            WMP5.settings.rate = sglSpeed5
            WMP5.settings.balance = intBalance5
            WMP5.Ctlcontrols.play()

        Else

            'リスト再生終了
            blnPlay5 = False

            ' As with the main track, the end of the list ends a recording when auto-stop is on.
            If intWMPStatus = 2 And intAutoStop = 1 And blnPreStop = False Then
                frmPlayer.btnStop_Click(Nothing, Nothing)
            End If

        End If

    End Sub

    Public Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click

        'リスト再生を停止
        blnPlay5 = False
        WMP5.Ctlcontrols.stop()

    End Sub

End Class

' A settings dialog for the media players on frmPlayer and frmPlayList. On load it copies shared
' playback options (auto-start, rate, repeat, balance and three global flags) into its controls.
' On save it writes them back to those shared variables, applies them at once to the live player
' controls, and stores them with several file paths in a per-user registry key. The folder button
' stores the chosen list folder in the same key straight away. Pressing and moving the mouse on
' the form or its picture box drags the window.
Imports system.windows.forms
Imports system.drawing
Imports system.io
Imports system.runtime.interopservices
Imports Microsoft.win32

Public Class frmEnvironment

    ''' <summary>
    ''' Cursor position, in client coordinates, where the left button went down; MouseMove measures
    ''' each drag step from this point.
    ''' </summary>
    Dim mousePoint As System.Drawing.Point

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' MouseDown is wired by hand for both the form and the picture box, so a drag can start on
        ' either one; MouseMove covers the same two through Handles.
        AddHandler Me.MouseDown, AddressOf Form1_MouseDown
        AddHandler pbx1.MouseDown, AddressOf Form1_MouseDown
    End Sub

    Private Sub frmEnvironment_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The shared flag blnFocus is cleared each time this form becomes active.
        blnFocus = False

    End Sub

    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Button is a flag set, so masking with Left accepts the press even when other buttons are
        ' held too.
        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            '押下位置を記憶する
            mousePoint = New System.Drawing.Point(e.X, e.Y)
        End If
    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, pbx1.MouseMove

        If (e.Button And MouseButtons.Left) = MouseButtons.Left Then
            ' Example: pressed at (10,5) and now at (30,8), the form moves 20 right and 3 down.
            ' Once the form has moved, the cursor sits near the recorded point again, so each
            ' event adds only the new offset.
            Me.Location = New System.Drawing.Point((Me.Location.X + (e.X - mousePoint.X)), (Me.Location.Y + (e.Y - mousePoint.Y)))
        End If
    End Sub

    Private Sub frmEnvironment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A flag counts as on only when it equals 1; any other value leaves the checkbox at its
        ' designer state. Any exception ends loading silently and leaves the remaining controls
        ' untouched.
        Try
            'デフォルト設定ロード
            If intAutoPlay1 = 1 Then chkPlay1.Checked = True
            If intAutoPlay2 = 1 Then chkPlay2.Checked = True
            If intAutoPlay3 = 1 Then chkPlay3.Checked = True
            If intAutoPlay5 = 1 Then chkPlay5.Checked = True

            ' Speeds are Single values, converted to Decimal because NumericUpDown.Value is
            ' Decimal.
            NUD1.Value = CType(sglSpeed1, Decimal)
            NUD2.Value = CType(sglSpeed2, Decimal)
            NUD3.Value = CType(sglSpeed3, Decimal)
            NUD5.Value = CType(sglSpeed5, Decimal)

            If intRepeat1 = 1 Then chkRepeat1.Checked = True
            If intRepeat2 = 1 Then chkRepeat2.Checked = True
            If intRepeat3 = 1 Then chkRepeat3.Checked = True

            If intPlayAll = 1 Then chkPlayAll.Checked = True
            If intStopAll = 1 Then chkStopAll.Checked = True
            If intAutoStop = 1 Then chkAutoStop.Checked = True

            BUD1.Value = intBalance1
            BUD2.Value = intBalance2
            BUD3.Value = intBalance3
            BUD5.Value = intBalance5

            ' Shows the current top folder for list playback.
            txtRef1.Text = strListFolder

        Catch
        End Try

    End Sub

    Private Sub btnSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting.Click

        ' Each option is written first to its shared variable and then to its live player, so it
        ' takes effect without a restart. Players 1–3 live on frmPlayer and player 5 lives on
        ' frmPlayList.
        Try

            If chkPlay1.Checked = True Then
                intAutoPlay1 = 1
                frmPlayer.WMP1.settings.autoStart = True
            Else
                intAutoPlay1 = 0
                frmPlayer.WMP1.settings.autoStart = False
            End If

            If chkPlay2.Checked = True Then
                intAutoPlay2 = 1
                frmPlayer.WMP2.settings.autoStart = True
            Else
                intAutoPlay2 = 0
                frmPlayer.WMP2.settings.autoStart = False
            End If

            If chkPlay3.Checked = True Then
                intAutoPlay3 = 1
                frmPlayer.WMP3.settings.autoStart = True
            Else
                intAutoPlay3 = 0
                frmPlayer.WMP3.settings.autoStart = False
            End If

            If chkPlay5.Checked = True Then
                intAutoPlay5 = 1
                frmPlayList.WMP5.settings.autoStart = True
            Else
                intAutoPlay5 = 0
                frmPlayList.WMP5.settings.autoStart = False
            End If

            ' The Decimal from the control narrows to Single, and that value becomes the player's
            ' playback rate.
            sglSpeed1 = NUD1.Value
            frmPlayer.WMP1.settings.rate = sglSpeed1

            sglSpeed2 = NUD2.Value
            frmPlayer.WMP2.settings.rate = sglSpeed2

            sglSpeed3 = NUD3.Value
            frmPlayer.WMP3.settings.rate = sglSpeed3

            sglSpeed5 = NUD5.Value
            frmPlayList.WMP5.settings.rate = sglSpeed5

            ' The player's "loop" mode follows the repeat checkbox.
            If chkRepeat1.Checked = True Then
                intRepeat1 = 1
                frmPlayer.WMP1.settings.setMode("loop", True)
            Else
                intRepeat1 = 0
                frmPlayer.WMP1.settings.setMode("loop", False)
            End If

            If chkRepeat2.Checked = True Then
                intRepeat2 = 1
                frmPlayer.WMP2.settings.setMode("loop", True)
            Else
                intRepeat2 = 0
                frmPlayer.WMP2.settings.setMode("loop", False)
            End If

            If chkRepeat3.Checked = True Then
                intRepeat3 = 1
                frmPlayer.WMP3.settings.setMode("loop", True)
            Else
                intRepeat3 = 0
                frmPlayer.WMP3.settings.setMode("loop", False)
            End If

            ' These three flags have no player setting here; they are only kept in the shared
            ' variables and the registry.
            If chkPlayAll.Checked = True Then
                intPlayAll = 1
            Else
                intPlayAll = 0
            End If

            If chkStopAll.Checked = True Then
                intStopAll = 1
            Else
                intStopAll = 0
            End If

            If chkAutoStop.Checked = True Then
                intAutoStop = 1
            Else
                intAutoStop = 0
            End If

            ' CType rounds the Decimal to the nearest Integer, with ties going to the even value,
            ' before it becomes the player's balance.
            intBalance1 = CType(BUD1.Value, Integer)
            frmPlayer.WMP1.settings.balance = intBalance1

            intBalance2 = CType(BUD2.Value, Integer)
            frmPlayer.WMP2.settings.balance = intBalance2

            intBalance3 = CType(BUD3.Value, Integer)
            frmPlayer.WMP3.settings.balance = intBalance3

            intBalance5 = CType(BUD5.Value, Integer)
            frmPlayList.WMP5.settings.balance = intBalance5

            'レジストリに保存
            Dim regkey As RegistryKey
            ' CreateSubKey opens the key under HKEY_CURRENT_USER, or creates it if it is missing,
            ' so settings are kept per user. Each value is stored under the name of its variable.
            regkey = Registry.CurrentUser.CreateSubKey("Software\BelviZo\MSR")
            regkey.SetValue("intAutoPlay1", intAutoPlay1)
            regkey.SetValue("intAutoPlay2", intAutoPlay2)
            regkey.SetValue("intAutoPlay3", intAutoPlay3)
            regkey.SetValue("intAutoPlay5", intAutoPlay5)
            regkey.SetValue("sglSpeed1", sglSpeed1)
            regkey.SetValue("sglSpeed2", sglSpeed2)
            regkey.SetValue("sglSpeed3", sglSpeed3)
            regkey.SetValue("sglSpeed5", sglSpeed5)
            regkey.SetValue("intRepeat1", intRepeat1)
            regkey.SetValue("intRepeat2", intRepeat2)
            regkey.SetValue("intRepeat3", intRepeat3)
            regkey.SetValue("intPlayAll", intPlayAll)
            regkey.SetValue("intStopAll", intStopAll)
            regkey.SetValue("intAutoStop", intAutoStop)
            regkey.SetValue("intBalance1", intBalance1)
            regkey.SetValue("intBalance2", intBalance2)
            regkey.SetValue("intBalance3", intBalance3)
            regkey.SetValue("intBalance5", intBalance5)
            ' The file paths and intDispList are saved here as well, although this form does not
            ' edit them.
            regkey.SetValue("strPlayFile1", strPlayFile1)
            regkey.SetValue("strPlayFile2", strPlayFile2)
            regkey.SetValue("strPlayFile3", strPlayFile3)
            regkey.SetValue("strRecordFile", strRecordFile)
            regkey.SetValue("intDispList", intDispList)
            regkey.Close()

            ' Reached only after every write succeeds. A failure shows the exception text instead,
            ' and settings already applied to the players stay applied.
            MsgBox("設定を保存しました。", MsgBoxStyle.Information, strMsgTitle)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try


    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    'ツールチップに[リスト連続再生]で選択したtopフォルダ名を表示
    Private Sub txtRef1_MouseHover1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRef1.MouseHover

        Try

            ' The tooltip text is rebuilt on every hover, so it always shows the folder currently
            ' in the text box.
            ToolTip1.SetToolTip(txtRef1, "ツリー構造のトップフォルダは[" & txtRef1.Text & "]です。")

        Catch

        End Try

    End Sub

    Private Sub btnRef1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRef1.Click

        'フォルダーピッカーの作成
        Dim fl As New FolderBrowserDialog()
        'ダイアログの説明を設定する
        fl.Description = "■録音/再生の対象となるフォルダを指定してください。"
        '初期表示するルートフォルダを指定
        fl.RootFolder = Environment.SpecialFolder.Desktop
        'デフォルトで「新しいフォルダを作成する」ボタンを表示しない
        fl.SelectedPath = CStr(Environment.SpecialFolder.MyMusic)
        fl.ShowNewFolderButton = False
        'ダイアログを表示する
        If fl.ShowDialog(Me) = DialogResult.OK Then

            txtRef1.Text = fl.SelectedPath
            strListFolder = txtRef1.Text

            'スタートアップ時に必要な設定をレジストリに保存
            Dim regkey As RegistryKey
            ' This value is written as soon as the folder is picked, without waiting for the save
            ' button.
            regkey = Registry.CurrentUser.CreateSubKey("Software\BelviZo\MSR")

            regkey.SetValue("strListFolder", strListFolder)
            regkey.Close()

        End If
        ' The dialog is disposed after use whether or not a folder was chosen.
        fl.Dispose()


    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlayList
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TVW = New System.Windows.Forms.TreeView()
        Me.LBX = New System.Windows.Forms.ListBox()
        Me.WMP5 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.btnStop = New System.Windows.Forms.Button()
        CType(Me.WMP5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TVW
        '
        Me.TVW.BackColor = System.Drawing.Color.LemonChiffon
        Me.TVW.Location = New System.Drawing.Point(8, 8)
        Me.TVW.Name = "TVW"
        Me.TVW.Size = New System.Drawing.Size(244, 260)
        Me.TVW.TabIndex = 0
        '
        'LBX
        '
        Me.LBX.BackColor = System.Drawing.Color.LemonChiffon
        Me.LBX.ForeColor = System.Drawing.Color.Black
        Me.LBX.ItemHeight = 12
        Me.LBX.Location = New System.Drawing.Point(8, 276)
        Me.LBX.Name = "LBX"
        Me.LBX.Size = New System.Drawing.Size(244, 184)
        Me.LBX.TabIndex = 1
        '
        'WMP5
        '
        Me.WMP5.Enabled = True
        Me.WMP5.Location = New System.Drawing.Point(8, 468)
        Me.WMP5.Name = "WMP5"
        Me.WMP5.Size = New System.Drawing.Size(244, 48)
        Me.WMP5.TabIndex = 2
        '
        'btnStop
        '
        Me.btnStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStop.Location = New System.Drawing.Point(181, 530)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(71, 25)
        Me.btnStop.TabIndex = 3
        Me.btnStop.Text = "停止"
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'frmPlayList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(260, 570)
        Me.Controls.Add(Me.TVW)
        Me.Controls.Add(Me.LBX)
        Me.Controls.Add(Me.WMP5)
        Me.Controls.Add(Me.btnStop)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPlayList"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "リスト一覧"
        CType(Me.WMP5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TVW As System.Windows.Forms.TreeView
    Friend WithEvents LBX As System.Windows.Forms.ListBox
    Friend WithEvents WMP5 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents btnStop As System.Windows.Forms.Button
End Class

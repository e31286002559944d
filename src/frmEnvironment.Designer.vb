<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnvironment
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEnvironment))
        Me.gbx1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.BUD1 = New System.Windows.Forms.NumericUpDown
        Me.chkRepeat1 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkPlay1 = New System.Windows.Forms.CheckBox
        Me.NUD1 = New System.Windows.Forms.NumericUpDown
        Me.gbx2 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.BUD2 = New System.Windows.Forms.NumericUpDown
        Me.chkRepeat2 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkPlay2 = New System.Windows.Forms.CheckBox
        Me.NUD2 = New System.Windows.Forms.NumericUpDown
        Me.gbx3 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.BUD3 = New System.Windows.Forms.NumericUpDown
        Me.chkRepeat3 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkPlay3 = New System.Windows.Forms.CheckBox
        Me.NUD3 = New System.Windows.Forms.NumericUpDown
        Me.gbx4 = New System.Windows.Forms.GroupBox
        Me.chkAutoStop = New System.Windows.Forms.CheckBox
        Me.chkStopAll = New System.Windows.Forms.CheckBox
        Me.chkPlayAll = New System.Windows.Forms.CheckBox
        Me.gbx5 = New System.Windows.Forms.GroupBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.chkRepeat5 = New System.Windows.Forms.CheckBox
        Me.btnSetting = New System.Windows.Forms.Button
        Me.chkPlay5 = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BUD5 = New System.Windows.Forms.NumericUpDown
        Me.NUD5 = New System.Windows.Forms.NumericUpDown
        Me.btnRef1 = New System.Windows.Forms.Button
        Me.txtRef1 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.pbx1 = New System.Windows.Forms.PictureBox
        Me.gbx1.SuspendLayout()
        CType(Me.BUD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbx2.SuspendLayout()
        CType(Me.BUD2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbx3.SuspendLayout()
        CType(Me.BUD3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbx4.SuspendLayout()
        Me.gbx5.SuspendLayout()
        CType(Me.BUD5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pbx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbx1
        '
        Me.gbx1.Controls.Add(Me.Label4)
        Me.gbx1.Controls.Add(Me.BUD1)
        Me.gbx1.Controls.Add(Me.chkRepeat1)
        Me.gbx1.Controls.Add(Me.Label1)
        Me.gbx1.Controls.Add(Me.chkPlay1)
        Me.gbx1.Controls.Add(Me.NUD1)
        Me.gbx1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbx1.ForeColor = System.Drawing.Color.DarkGray
        Me.gbx1.Location = New System.Drawing.Point(8, 26)
        Me.gbx1.Name = "gbx1"
        Me.gbx1.Size = New System.Drawing.Size(356, 74)
        Me.gbx1.TabIndex = 0
        Me.gbx1.TabStop = False
        Me.gbx1.Text = " [ メイン再生 ] "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(210, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "バランス（右+）"
        '
        'BUD1
        '
        Me.BUD1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BUD1.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.BUD1.Location = New System.Drawing.Point(284, 44)
        Me.BUD1.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.BUD1.Minimum = New Decimal(New Integer() {500, 0, 0, -2147483648})
        Me.BUD1.Name = "BUD1"
        Me.BUD1.Size = New System.Drawing.Size(49, 19)
        Me.BUD1.TabIndex = 5
        Me.BUD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.BUD1, "出力バランス(左：-500～右：500）を設定します。")
        '
        'chkRepeat1
        '
        Me.chkRepeat1.AutoSize = True
        Me.chkRepeat1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRepeat1.Location = New System.Drawing.Point(21, 44)
        Me.chkRepeat1.Name = "chkRepeat1"
        Me.chkRepeat1.Size = New System.Drawing.Size(143, 16)
        Me.chkRepeat1.TabIndex = 1
        Me.chkRepeat1.Text = "リピート再生をONにする。"
        Me.chkRepeat1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(210, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "再生速度(倍)"
        '
        'chkPlay1
        '
        Me.chkPlay1.AutoSize = True
        Me.chkPlay1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPlay1.Location = New System.Drawing.Point(21, 20)
        Me.chkPlay1.Name = "chkPlay1"
        Me.chkPlay1.Size = New System.Drawing.Size(153, 16)
        Me.chkPlay1.TabIndex = 0
        Me.chkPlay1.Text = "自動的に再生を開始する。"
        Me.chkPlay1.UseVisualStyleBackColor = True
        '
        'NUD1
        '
        Me.NUD1.DecimalPlaces = 1
        Me.NUD1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUD1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NUD1.Location = New System.Drawing.Point(284, 18)
        Me.NUD1.Maximum = New Decimal(New Integer() {20, 0, 0, 65536})
        Me.NUD1.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NUD1.Name = "NUD1"
        Me.NUD1.Size = New System.Drawing.Size(49, 19)
        Me.NUD1.TabIndex = 3
        Me.NUD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NUD1, "再生速度を設定します。")
        Me.NUD1.Value = New Decimal(New Integer() {10, 0, 0, 65536})
        '
        'gbx2
        '
        Me.gbx2.Controls.Add(Me.Label5)
        Me.gbx2.Controls.Add(Me.BUD2)
        Me.gbx2.Controls.Add(Me.chkRepeat2)
        Me.gbx2.Controls.Add(Me.Label2)
        Me.gbx2.Controls.Add(Me.chkPlay2)
        Me.gbx2.Controls.Add(Me.NUD2)
        Me.gbx2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbx2.ForeColor = System.Drawing.Color.DarkGray
        Me.gbx2.Location = New System.Drawing.Point(8, 102)
        Me.gbx2.Name = "gbx2"
        Me.gbx2.Size = New System.Drawing.Size(356, 74)
        Me.gbx2.TabIndex = 1
        Me.gbx2.TabStop = False
        Me.gbx2.Text = " [ サブ再生A ] "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(210, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "バランス（右+）"
        '
        'BUD2
        '
        Me.BUD2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BUD2.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.BUD2.Location = New System.Drawing.Point(284, 42)
        Me.BUD2.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.BUD2.Minimum = New Decimal(New Integer() {500, 0, 0, -2147483648})
        Me.BUD2.Name = "BUD2"
        Me.BUD2.Size = New System.Drawing.Size(49, 19)
        Me.BUD2.TabIndex = 5
        Me.BUD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.BUD2, "出力バランス(左：-500～右：500）を設定します。")
        '
        'chkRepeat2
        '
        Me.chkRepeat2.AutoSize = True
        Me.chkRepeat2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRepeat2.Location = New System.Drawing.Point(21, 43)
        Me.chkRepeat2.Name = "chkRepeat2"
        Me.chkRepeat2.Size = New System.Drawing.Size(143, 16)
        Me.chkRepeat2.TabIndex = 1
        Me.chkRepeat2.Text = "リピート再生をONにする。"
        Me.chkRepeat2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(210, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "再生速度(倍)"
        '
        'chkPlay2
        '
        Me.chkPlay2.AutoSize = True
        Me.chkPlay2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPlay2.Location = New System.Drawing.Point(21, 20)
        Me.chkPlay2.Name = "chkPlay2"
        Me.chkPlay2.Size = New System.Drawing.Size(153, 16)
        Me.chkPlay2.TabIndex = 0
        Me.chkPlay2.Text = "自動的に再生を開始する。"
        Me.chkPlay2.UseVisualStyleBackColor = True
        '
        'NUD2
        '
        Me.NUD2.DecimalPlaces = 1
        Me.NUD2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUD2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NUD2.Location = New System.Drawing.Point(284, 17)
        Me.NUD2.Maximum = New Decimal(New Integer() {20, 0, 0, 65536})
        Me.NUD2.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NUD2.Name = "NUD2"
        Me.NUD2.Size = New System.Drawing.Size(49, 19)
        Me.NUD2.TabIndex = 3
        Me.NUD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NUD2, "再生速度を設定します。")
        Me.NUD2.Value = New Decimal(New Integer() {10, 0, 0, 65536})
        '
        'gbx3
        '
        Me.gbx3.Controls.Add(Me.Label6)
        Me.gbx3.Controls.Add(Me.BUD3)
        Me.gbx3.Controls.Add(Me.chkRepeat3)
        Me.gbx3.Controls.Add(Me.Label3)
        Me.gbx3.Controls.Add(Me.chkPlay3)
        Me.gbx3.Controls.Add(Me.NUD3)
        Me.gbx3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbx3.ForeColor = System.Drawing.Color.DarkGray
        Me.gbx3.Location = New System.Drawing.Point(8, 178)
        Me.gbx3.Name = "gbx3"
        Me.gbx3.Size = New System.Drawing.Size(356, 74)
        Me.gbx3.TabIndex = 2
        Me.gbx3.TabStop = False
        Me.gbx3.Text = " [ サブ再生B ] "
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(210, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 12)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "バランス（右+）"
        '
        'BUD3
        '
        Me.BUD3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BUD3.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.BUD3.Location = New System.Drawing.Point(284, 42)
        Me.BUD3.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.BUD3.Minimum = New Decimal(New Integer() {500, 0, 0, -2147483648})
        Me.BUD3.Name = "BUD3"
        Me.BUD3.Size = New System.Drawing.Size(49, 19)
        Me.BUD3.TabIndex = 5
        Me.BUD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.BUD3, "出力バランス(左：-500～右：500）を設定します。")
        '
        'chkRepeat3
        '
        Me.chkRepeat3.AutoSize = True
        Me.chkRepeat3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRepeat3.Location = New System.Drawing.Point(21, 43)
        Me.chkRepeat3.Name = "chkRepeat3"
        Me.chkRepeat3.Size = New System.Drawing.Size(143, 16)
        Me.chkRepeat3.TabIndex = 1
        Me.chkRepeat3.Text = "リピート再生をONにする。"
        Me.chkRepeat3.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(208, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "再生速度(倍)"
        '
        'chkPlay3
        '
        Me.chkPlay3.AutoSize = True
        Me.chkPlay3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPlay3.Location = New System.Drawing.Point(21, 20)
        Me.chkPlay3.Name = "chkPlay3"
        Me.chkPlay3.Size = New System.Drawing.Size(153, 16)
        Me.chkPlay3.TabIndex = 0
        Me.chkPlay3.Text = "自動的に再生を開始する。"
        Me.chkPlay3.UseVisualStyleBackColor = True
        '
        'NUD3
        '
        Me.NUD3.DecimalPlaces = 1
        Me.NUD3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUD3.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NUD3.Location = New System.Drawing.Point(284, 17)
        Me.NUD3.Maximum = New Decimal(New Integer() {20, 0, 0, 65536})
        Me.NUD3.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NUD3.Name = "NUD3"
        Me.NUD3.Size = New System.Drawing.Size(49, 19)
        Me.NUD3.TabIndex = 3
        Me.NUD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NUD3, "再生速度を設定します。")
        Me.NUD3.Value = New Decimal(New Integer() {10, 0, 0, 65536})
        '
        'gbx4
        '
        Me.gbx4.BackColor = System.Drawing.Color.Transparent
        Me.gbx4.Controls.Add(Me.chkAutoStop)
        Me.gbx4.Controls.Add(Me.chkStopAll)
        Me.gbx4.Controls.Add(Me.chkPlayAll)
        Me.gbx4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbx4.ForeColor = System.Drawing.Color.DarkGray
        Me.gbx4.Location = New System.Drawing.Point(8, 330)
        Me.gbx4.Name = "gbx4"
        Me.gbx4.Size = New System.Drawing.Size(356, 97)
        Me.gbx4.TabIndex = 4
        Me.gbx4.TabStop = False
        Me.gbx4.Text = " [ 多重化録音と再生 ]"
        '
        'chkAutoStop
        '
        Me.chkAutoStop.AutoSize = True
        Me.chkAutoStop.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkAutoStop.ForeColor = System.Drawing.Color.DarkGray
        Me.chkAutoStop.Location = New System.Drawing.Point(21, 67)
        Me.chkAutoStop.Name = "chkAutoStop"
        Me.chkAutoStop.Size = New System.Drawing.Size(315, 16)
        Me.chkAutoStop.TabIndex = 2
        Me.chkAutoStop.Text = "[メイン再生] Or [リスト再生] 終了時に録音を自動停止する。"
        Me.chkAutoStop.UseVisualStyleBackColor = True
        '
        'chkStopAll
        '
        Me.chkStopAll.AutoSize = True
        Me.chkStopAll.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkStopAll.ForeColor = System.Drawing.Color.DarkGray
        Me.chkStopAll.Location = New System.Drawing.Point(21, 45)
        Me.chkStopAll.Name = "chkStopAll"
        Me.chkStopAll.Size = New System.Drawing.Size(252, 16)
        Me.chkStopAll.TabIndex = 1
        Me.chkStopAll.Text = "[停止] ボタンで 全ての[再生] を同時停止する。"
        Me.chkStopAll.UseVisualStyleBackColor = True
        '
        'chkPlayAll
        '
        Me.chkPlayAll.AutoSize = True
        Me.chkPlayAll.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPlayAll.ForeColor = System.Drawing.Color.DarkGray
        Me.chkPlayAll.Location = New System.Drawing.Point(21, 23)
        Me.chkPlayAll.Name = "chkPlayAll"
        Me.chkPlayAll.Size = New System.Drawing.Size(276, 16)
        Me.chkPlayAll.TabIndex = 0
        Me.chkPlayAll.Text = "[録音開始] ボタンで 全ての[再生] を同時再生する。"
        Me.chkPlayAll.UseVisualStyleBackColor = True
        '
        'gbx5
        '
        Me.gbx5.BackColor = System.Drawing.Color.Transparent
        Me.gbx5.Controls.Add(Me.btnClose)
        Me.gbx5.Controls.Add(Me.chkRepeat5)
        Me.gbx5.Controls.Add(Me.btnSetting)
        Me.gbx5.Controls.Add(Me.chkPlay5)
        Me.gbx5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.gbx5.ForeColor = System.Drawing.Color.DarkGray
        Me.gbx5.Location = New System.Drawing.Point(8, 430)
        Me.gbx5.Name = "gbx5"
        Me.gbx5.Size = New System.Drawing.Size(356, 66)
        Me.gbx5.TabIndex = 5
        Me.gbx5.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.BackgroundImage = CType(resources.GetObject("btnClose.BackgroundImage"), System.Drawing.Image)
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(21, 23)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(71, 25)
        Me.btnClose.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.btnClose, "環境設定を終了します。")
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'chkRepeat5
        '
        Me.chkRepeat5.AutoSize = True
        Me.chkRepeat5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkRepeat5.Location = New System.Drawing.Point(21, 44)
        Me.chkRepeat5.Name = "chkRepeat5"
        Me.chkRepeat5.Size = New System.Drawing.Size(143, 16)
        Me.chkRepeat5.TabIndex = 1
        Me.chkRepeat5.Text = "リピート再生をONにする。"
        Me.chkRepeat5.UseVisualStyleBackColor = True
        Me.chkRepeat5.Visible = False
        '
        'btnSetting
        '
        Me.btnSetting.BackgroundImage = CType(resources.GetObject("btnSetting.BackgroundImage"), System.Drawing.Image)
        Me.btnSetting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetting.Location = New System.Drawing.Point(262, 23)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(71, 25)
        Me.btnSetting.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.btnSetting, "環境設定を保存します。")
        Me.btnSetting.UseVisualStyleBackColor = True
        '
        'chkPlay5
        '
        Me.chkPlay5.AutoSize = True
        Me.chkPlay5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPlay5.Location = New System.Drawing.Point(21, 18)
        Me.chkPlay5.Name = "chkPlay5"
        Me.chkPlay5.Size = New System.Drawing.Size(153, 16)
        Me.chkPlay5.TabIndex = 0
        Me.chkPlay5.Text = "自動的に再生を開始する。"
        Me.chkPlay5.UseVisualStyleBackColor = True
        Me.chkPlay5.Visible = False
        '
        'BUD5
        '
        Me.BUD5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BUD5.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.BUD5.Location = New System.Drawing.Point(284, 42)
        Me.BUD5.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.BUD5.Minimum = New Decimal(New Integer() {500, 0, 0, -2147483648})
        Me.BUD5.Name = "BUD5"
        Me.BUD5.Size = New System.Drawing.Size(49, 19)
        Me.BUD5.TabIndex = 6
        Me.BUD5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.BUD5, "出力バランス(左：-500～右：500）を設定します。")
        '
        'NUD5
        '
        Me.NUD5.DecimalPlaces = 1
        Me.NUD5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NUD5.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NUD5.Location = New System.Drawing.Point(284, 17)
        Me.NUD5.Maximum = New Decimal(New Integer() {20, 0, 0, 65536})
        Me.NUD5.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.NUD5.Name = "NUD5"
        Me.NUD5.Size = New System.Drawing.Size(49, 19)
        Me.NUD5.TabIndex = 4
        Me.NUD5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NUD5, "再生速度を設定します。")
        Me.NUD5.Value = New Decimal(New Integer() {10, 0, 0, 65536})
        '
        'btnRef1
        '
        Me.btnRef1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnRef1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRef1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRef1.Image = CType(resources.GetObject("btnRef1.Image"), System.Drawing.Image)
        Me.btnRef1.Location = New System.Drawing.Point(144, 17)
        Me.btnRef1.Name = "btnRef1"
        Me.btnRef1.Size = New System.Drawing.Size(48, 20)
        Me.btnRef1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnRef1, "フォルダを指定します。")
        Me.btnRef1.UseVisualStyleBackColor = True
        '
        'txtRef1
        '
        Me.txtRef1.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtRef1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRef1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtRef1.Location = New System.Drawing.Point(13, 42)
        Me.txtRef1.Multiline = True
        Me.txtRef1.Name = "txtRef1"
        Me.txtRef1.Size = New System.Drawing.Size(180, 19)
        Me.txtRef1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtRef1, "リスト連続再生のフォルダ構成のトップを指定します。")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.btnRef1)
        Me.GroupBox1.Controls.Add(Me.txtRef1)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.BUD5)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.NUD5)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.DarkGray
        Me.GroupBox1.Location = New System.Drawing.Point(8, 254)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(356, 74)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " [ リスト連続再生 ] "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(19, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(119, 12)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "対象ツリーのTopフォルダ"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(210, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 12)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "バランス（右+）"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(208, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 12)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "再生速度(倍)"
        '
        'pbx1
        '
        Me.pbx1.BackColor = System.Drawing.Color.Transparent
        Me.pbx1.BackgroundImage = CType(resources.GetObject("pbx1.BackgroundImage"), System.Drawing.Image)
        Me.pbx1.Location = New System.Drawing.Point(-1, -1)
        Me.pbx1.Name = "pbx1"
        Me.pbx1.Size = New System.Drawing.Size(377, 24)
        Me.pbx1.TabIndex = 6
        Me.pbx1.TabStop = False
        '
        'frmEnvironment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(372, 506)
        Me.Controls.Add(Me.pbx1)
        Me.Controls.Add(Me.gbx5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.gbx3)
        Me.Controls.Add(Me.gbx2)
        Me.Controls.Add(Me.gbx1)
        Me.Controls.Add(Me.gbx4)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnvironment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "環境設定"
        Me.gbx1.ResumeLayout(False)
        Me.gbx1.PerformLayout()
        CType(Me.BUD1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbx2.ResumeLayout(False)
        Me.gbx2.PerformLayout()
        CType(Me.BUD2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbx3.ResumeLayout(False)
        Me.gbx3.PerformLayout()
        CType(Me.BUD3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbx4.ResumeLayout(False)
        Me.gbx4.PerformLayout()
        Me.gbx5.ResumeLayout(False)
        Me.gbx5.PerformLayout()
        CType(Me.BUD5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pbx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbx1 As System.Windows.Forms.GroupBox
    Friend WithEvents NUD1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkPlay1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbx2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkPlay2 As System.Windows.Forms.CheckBox
    Friend WithEvents NUD2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbx3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkPlay3 As System.Windows.Forms.CheckBox
    Friend WithEvents NUD3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkRepeat1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRepeat2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRepeat3 As System.Windows.Forms.CheckBox
    Friend WithEvents gbx4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkStopAll As System.Windows.Forms.CheckBox
    Friend WithEvents chkPlayAll As System.Windows.Forms.CheckBox
    Friend WithEvents gbx5 As System.Windows.Forms.GroupBox
    Private WithEvents btnClose As System.Windows.Forms.Button
    Private WithEvents btnSetting As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BUD1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BUD2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BUD3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkAutoStop As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents BUD5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkRepeat5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkPlay5 As System.Windows.Forms.CheckBox
    Friend WithEvents NUD5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents btnRef1 As System.Windows.Forms.Button
    Public WithEvents txtRef1 As System.Windows.Forms.TextBox
    Friend WithEvents pbx1 As System.Windows.Forms.PictureBox

End Class

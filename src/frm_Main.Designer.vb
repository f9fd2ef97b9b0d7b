<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Main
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Main))
        Me.txt_Msg_Top = New System.Windows.Forms.TextBox()
        Me.cmb_Size = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_Size_Range = New System.Windows.Forms.Label()
        Me.dgv_File = New System.Windows.Forms.DataGridView()
        Me.Column0 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txt_Msg_Bottom = New System.Windows.Forms.TextBox()
        Me.pnl_Shrink_Method = New System.Windows.Forms.Panel()
        Me.btn_Help = New System.Windows.Forms.Button()
        Me.pnl_Select = New System.Windows.Forms.Panel()
        Me.rbt_Deselect_All = New System.Windows.Forms.RadioButton()
        Me.rbt_Select_All = New System.Windows.Forms.RadioButton()
        Me.btn_SendMail = New System.Windows.Forms.Button()
        Me.rbt_Shrink_Manual = New System.Windows.Forms.RadioButton()
        Me.btn_Bravelor = New System.Windows.Forms.Button()
        Me.rbt_Shrink_Auto = New System.Windows.Forms.RadioButton()
        Me.btn_CoffeeWare = New System.Windows.Forms.Button()
        Me.btn_Shrink = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pct_Picture = New System.Windows.Forms.PictureBox()
        Me.pct_DD = New System.Windows.Forms.PictureBox()
        CType(Me.dgv_File, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_Shrink_Method.SuspendLayout()
        Me.pnl_Select.SuspendLayout()
        CType(Me.pct_Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pct_DD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_Msg_Top
        '
        Me.txt_Msg_Top.BackColor = System.Drawing.Color.Honeydew
        Me.txt_Msg_Top.ForeColor = System.Drawing.Color.Blue
        Me.txt_Msg_Top.Location = New System.Drawing.Point(20, 10)
        Me.txt_Msg_Top.Name = "txt_Msg_Top"
        Me.txt_Msg_Top.ReadOnly = True
        Me.txt_Msg_Top.Size = New System.Drawing.Size(579, 27)
        Me.txt_Msg_Top.TabIndex = 4
        '
        'cmb_Size
        '
        Me.cmb_Size.FormattingEnabled = True
        Me.cmb_Size.Items.AddRange(New Object() {"400", "480", "640", "768", "960", "1024", "1280", "1920", "2048"})
        Me.cmb_Size.Location = New System.Drawing.Point(142, 6)
        Me.cmb_Size.MaxLength = 4
        Me.cmb_Size.Name = "cmb_Size"
        Me.cmb_Size.Size = New System.Drawing.Size(90, 27)
        Me.cmb_Size.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmb_Size, "縮小するピクセル数を選択します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "直接入力することもできます。")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 19)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "縮小サイズ（長辺）"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Size_Range
        '
        Me.lbl_Size_Range.AutoSize = True
        Me.lbl_Size_Range.Location = New System.Drawing.Point(236, 10)
        Me.lbl_Size_Range.Name = "lbl_Size_Range"
        Me.lbl_Size_Range.Size = New System.Drawing.Size(142, 19)
        Me.lbl_Size_Range.TabIndex = 26
        Me.lbl_Size_Range.Text = "min ～ max ピクセル"
        Me.lbl_Size_Range.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgv_File
        '
        Me.dgv_File.AllowUserToAddRows = False
        Me.dgv_File.AllowUserToDeleteRows = False
        Me.dgv_File.AllowUserToResizeRows = False
        Me.dgv_File.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_File.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column0, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5})
        Me.dgv_File.Location = New System.Drawing.Point(20, 376)
        Me.dgv_File.MultiSelect = False
        Me.dgv_File.Name = "dgv_File"
        Me.dgv_File.RowHeadersWidth = 51
        Me.dgv_File.RowTemplate.Height = 24
        Me.dgv_File.Size = New System.Drawing.Size(580, 150)
        Me.dgv_File.TabIndex = 1
        '
        'Column0
        '
        Me.Column0.HeaderText = "選択"
        Me.Column0.MinimumWidth = 6
        Me.Column0.Name = "Column0"
        Me.Column0.Width = 125
        '
        'Column1
        '
        Me.Column1.FillWeight = 60.0!
        Me.Column1.HeaderText = "ファイル名"
        Me.Column1.MinimumWidth = 6
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 125
        '
        'Column2
        '
        Me.Column2.FillWeight = 20.0!
        Me.Column2.HeaderText = "W"
        Me.Column2.MinimumWidth = 6
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 125
        '
        'Column3
        '
        Me.Column3.FillWeight = 20.0!
        Me.Column3.HeaderText = "H"
        Me.Column3.MinimumWidth = 6
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 125
        '
        'Column4
        '
        Me.Column4.HeaderText = "FileName_FullPath"
        Me.Column4.MinimumWidth = 6
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 125
        '
        'Column5
        '
        Me.Column5.HeaderText = "Rotation"
        Me.Column5.MinimumWidth = 6
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 125
        '
        'txt_Msg_Bottom
        '
        Me.txt_Msg_Bottom.BackColor = System.Drawing.Color.White
        Me.txt_Msg_Bottom.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_Msg_Bottom.Location = New System.Drawing.Point(20, 650)
        Me.txt_Msg_Bottom.Multiline = True
        Me.txt_Msg_Bottom.Name = "txt_Msg_Bottom"
        Me.txt_Msg_Bottom.ReadOnly = True
        Me.txt_Msg_Bottom.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Msg_Bottom.Size = New System.Drawing.Size(579, 78)
        Me.txt_Msg_Bottom.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.txt_Msg_Bottom, "ファイル（複数可）やフォルダーをドラッグ＆ドロップして、指定したサイズに画像を縮小するソフトです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "縮小したファイルは、元のファイルがあるフォルダー下に作られる TelreNix サブフォルダーに保存されます" &
        "。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "縮小したファイル名には、縮小後のサイズが付加されます（例: 元のファイル名_480x320）。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'pnl_Shrink_Method
        '
        Me.pnl_Shrink_Method.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Shrink_Method.Controls.Add(Me.btn_Help)
        Me.pnl_Shrink_Method.Controls.Add(Me.pnl_Select)
        Me.pnl_Shrink_Method.Controls.Add(Me.btn_SendMail)
        Me.pnl_Shrink_Method.Controls.Add(Me.rbt_Shrink_Manual)
        Me.pnl_Shrink_Method.Controls.Add(Me.btn_Bravelor)
        Me.pnl_Shrink_Method.Controls.Add(Me.rbt_Shrink_Auto)
        Me.pnl_Shrink_Method.Controls.Add(Me.btn_CoffeeWare)
        Me.pnl_Shrink_Method.Controls.Add(Me.cmb_Size)
        Me.pnl_Shrink_Method.Controls.Add(Me.Label1)
        Me.pnl_Shrink_Method.Controls.Add(Me.btn_Shrink)
        Me.pnl_Shrink_Method.Controls.Add(Me.lbl_Size_Range)
        Me.pnl_Shrink_Method.Location = New System.Drawing.Point(20, 534)
        Me.pnl_Shrink_Method.Name = "pnl_Shrink_Method"
        Me.pnl_Shrink_Method.Size = New System.Drawing.Size(579, 106)
        Me.pnl_Shrink_Method.TabIndex = 0
        '
        'btn_Help
        '
        Me.btn_Help.BackColor = System.Drawing.Color.Snow
        Me.btn_Help.BackgroundImage = CType(resources.GetObject("btn_Help.BackgroundImage"), System.Drawing.Image)
        Me.btn_Help.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_Help.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_Help.Location = New System.Drawing.Point(418, 4)
        Me.btn_Help.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Help.Name = "btn_Help"
        Me.btn_Help.Size = New System.Drawing.Size(32, 32)
        Me.btn_Help.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.btn_Help, "マニュアルを開きます。")
        Me.btn_Help.UseVisualStyleBackColor = False
        '
        'pnl_Select
        '
        Me.pnl_Select.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl_Select.Controls.Add(Me.rbt_Deselect_All)
        Me.pnl_Select.Controls.Add(Me.rbt_Select_All)
        Me.pnl_Select.Location = New System.Drawing.Point(240, 67)
        Me.pnl_Select.Name = "pnl_Select"
        Me.pnl_Select.Size = New System.Drawing.Size(250, 32)
        Me.pnl_Select.TabIndex = 3
        '
        'rbt_Deselect_All
        '
        Me.rbt_Deselect_All.AutoSize = True
        Me.rbt_Deselect_All.Checked = True
        Me.rbt_Deselect_All.Location = New System.Drawing.Point(137, 3)
        Me.rbt_Deselect_All.Name = "rbt_Deselect_All"
        Me.rbt_Deselect_All.Size = New System.Drawing.Size(101, 23)
        Me.rbt_Deselect_All.TabIndex = 0
        Me.rbt_Deselect_All.TabStop = True
        Me.rbt_Deselect_All.Text = "選択を解除"
        Me.rbt_Deselect_All.UseVisualStyleBackColor = True
        '
        'rbt_Select_All
        '
        Me.rbt_Select_All.AutoSize = True
        Me.rbt_Select_All.Location = New System.Drawing.Point(15, 3)
        Me.rbt_Select_All.Name = "rbt_Select_All"
        Me.rbt_Select_All.Size = New System.Drawing.Size(108, 23)
        Me.rbt_Select_All.TabIndex = 0
        Me.rbt_Select_All.Text = "すべてを選択"
        Me.rbt_Select_All.UseVisualStyleBackColor = True
        '
        'btn_SendMail
        '
        Me.btn_SendMail.BackColor = System.Drawing.Color.Snow
        Me.btn_SendMail.BackgroundImage = CType(resources.GetObject("btn_SendMail.BackgroundImage"), System.Drawing.Image)
        Me.btn_SendMail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_SendMail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_SendMail.Location = New System.Drawing.Point(458, 4)
        Me.btn_SendMail.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_SendMail.Name = "btn_SendMail"
        Me.btn_SendMail.Size = New System.Drawing.Size(32, 32)
        Me.btn_SendMail.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.btn_SendMail, "Example Works へのメール送信です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ご意見・ご質問などはメールでお送りください。")
        Me.btn_SendMail.UseVisualStyleBackColor = False
        '
        'rbt_Shrink_Manual
        '
        Me.rbt_Shrink_Manual.AutoSize = True
        Me.rbt_Shrink_Manual.Location = New System.Drawing.Point(44, 71)
        Me.rbt_Shrink_Manual.Name = "rbt_Shrink_Manual"
        Me.rbt_Shrink_Manual.Size = New System.Drawing.Size(95, 23)
        Me.rbt_Shrink_Manual.TabIndex = 2
        Me.rbt_Shrink_Manual.TabStop = True
        Me.rbt_Shrink_Manual.Text = "手動 縮小"
        Me.ToolTip1.SetToolTip(Me.rbt_Shrink_Manual, "縮小したいものにチェックを入れ、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "［縮小実行］ボタンを押します。")
        Me.rbt_Shrink_Manual.UseVisualStyleBackColor = True
        '
        'btn_Bravelor
        '
        Me.btn_Bravelor.BackColor = System.Drawing.Color.Transparent
        Me.btn_Bravelor.BackgroundImage = CType(resources.GetObject("btn_Bravelor.BackgroundImage"), System.Drawing.Image)
        Me.btn_Bravelor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_Bravelor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_Bravelor.Location = New System.Drawing.Point(498, 4)
        Me.btn_Bravelor.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Bravelor.Name = "btn_Bravelor"
        Me.btn_Bravelor.Size = New System.Drawing.Size(32, 32)
        Me.btn_Bravelor.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btn_Bravelor, "Example Works のホームページを開きます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "多くのソフトをご紹介しています。")
        Me.btn_Bravelor.UseVisualStyleBackColor = False
        '
        'rbt_Shrink_Auto
        '
        Me.rbt_Shrink_Auto.AutoSize = True
        Me.rbt_Shrink_Auto.Location = New System.Drawing.Point(44, 42)
        Me.rbt_Shrink_Auto.Name = "rbt_Shrink_Auto"
        Me.rbt_Shrink_Auto.Size = New System.Drawing.Size(95, 23)
        Me.rbt_Shrink_Auto.TabIndex = 1
        Me.rbt_Shrink_Auto.TabStop = True
        Me.rbt_Shrink_Auto.Text = "自動 縮小"
        Me.ToolTip1.SetToolTip(Me.rbt_Shrink_Auto, "ドラッグ＆ドロップした時点で自動的に縮小されます。")
        Me.rbt_Shrink_Auto.UseVisualStyleBackColor = True
        '
        'btn_CoffeeWare
        '
        Me.btn_CoffeeWare.BackColor = System.Drawing.Color.SaddleBrown
        Me.btn_CoffeeWare.BackgroundImage = My.Resources.Resources.pct_Coffee
        Me.btn_CoffeeWare.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn_CoffeeWare.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btn_CoffeeWare.Location = New System.Drawing.Point(538, 4)
        Me.btn_CoffeeWare.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_CoffeeWare.Name = "btn_CoffeeWare"
        Me.btn_CoffeeWare.Size = New System.Drawing.Size(32, 32)
        Me.btn_CoffeeWare.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.btn_CoffeeWare, "コーヒーウェアのご案内です。")
        Me.btn_CoffeeWare.UseVisualStyleBackColor = False
        '
        'btn_Shrink
        '
        Me.btn_Shrink.BackColor = System.Drawing.Color.Beige
        Me.btn_Shrink.Location = New System.Drawing.Point(142, 67)
        Me.btn_Shrink.Name = "btn_Shrink"
        Me.btn_Shrink.Size = New System.Drawing.Size(90, 32)
        Me.btn_Shrink.TabIndex = 3
        Me.btn_Shrink.Text = "縮小 実行"
        Me.btn_Shrink.UseVisualStyleBackColor = False
        '
        'pct_Picture
        '
        Me.pct_Picture.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pct_Picture.Location = New System.Drawing.Point(20, 43)
        Me.pct_Picture.Name = "pct_Picture"
        Me.pct_Picture.Size = New System.Drawing.Size(580, 326)
        Me.pct_Picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pct_Picture.TabIndex = 22
        Me.pct_Picture.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pct_Picture, "ファイル（複数可）やフォルダーをドラッグ＆ドロップして、指定したサイズに画像を縮小するソフトです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "縮小したファイルは、元のファイルがあるフォルダー下に作られる TelreNix サブフォルダーに保存されます" &
        "。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "縮小したファイル名には、縮小後のサイズが付加されます（例: 元のファイル名_480x320）。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'pct_DD
        '
        Me.pct_DD.BackColor = System.Drawing.Color.Transparent
        Me.pct_DD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pct_DD.Image = My.Resources.Resources.pct_Folder
        Me.pct_DD.Location = New System.Drawing.Point(38, 664)
        Me.pct_DD.Name = "pct_DD"
        Me.pct_DD.Size = New System.Drawing.Size(48, 48)
        Me.pct_DD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pct_DD.TabIndex = 18
        Me.pct_DD.TabStop = False
        '
        'frm_Main
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(618, 740)
        Me.Controls.Add(Me.pct_DD)
        Me.Controls.Add(Me.pnl_Shrink_Method)
        Me.Controls.Add(Me.txt_Msg_Bottom)
        Me.Controls.Add(Me.dgv_File)
        Me.Controls.Add(Me.pct_Picture)
        Me.Controls.Add(Me.txt_Msg_Top)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "frm_Main"
        Me.Text = "Alnovex ShrinkBox"
        Me.ToolTip1.SetToolTip(Me, "ファイル（複数可）やフォルダーをドラッグ＆ドロップして、指定したサイズに画像を縮小するソフトです。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "縮小したファイルは、元のファイルがあるフォルダー下に作られる TelreNix サブフォルダーに保存されます" &
        "。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "縮小したファイル名には、縮小後のサイズが付加されます（例: 元のファイル名_480x320）。")
        CType(Me.dgv_File, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_Shrink_Method.ResumeLayout(False)
        Me.pnl_Shrink_Method.PerformLayout()
        Me.pnl_Select.ResumeLayout(False)
        Me.pnl_Select.PerformLayout()
        CType(Me.pct_Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pct_DD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pct_DD As PictureBox
    Friend WithEvents btn_SendMail As Button
    Friend WithEvents btn_Bravelor As Button
    Friend WithEvents btn_CoffeeWare As Button
    Friend WithEvents txt_Msg_Top As TextBox
    Friend WithEvents cmb_Size As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lbl_Size_Range As Label
    Friend WithEvents pct_Picture As PictureBox
    Friend WithEvents dgv_File As DataGridView
    Friend WithEvents txt_Msg_Bottom As TextBox
    Friend WithEvents pnl_Shrink_Method As Panel
    Friend WithEvents rbt_Shrink_Manual As RadioButton
    Friend WithEvents rbt_Shrink_Auto As RadioButton
    Friend WithEvents btn_Shrink As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents pnl_Select As Panel
    Friend WithEvents rbt_Deselect_All As RadioButton
    Friend WithEvents rbt_Select_All As RadioButton
    Friend WithEvents Column0 As DataGridViewCheckBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents btn_Help As Button
End Class

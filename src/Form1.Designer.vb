Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ファイル選択ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.フォルダ内の画像を選択ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.詳細リストから作成ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.現在の設定を保存するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存した設定を読み込むToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.一括設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PHDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XGAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVGAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VGAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WQVGAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QVGAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.補助機能ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.画像を一括してWebPに変換するToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadmeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ご利用者様向けの説明書ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.numOutput_chohen = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.numOutput_Percent = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkOutput_Path_Flg = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtOutput_Path = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numWidth = New System.Windows.Forms.NumericUpDown()
        Me.numHeight = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optOutput_Resize_Flg2 = New System.Windows.Forms.RadioButton()
        Me.optOutput_Resize_Flg5 = New System.Windows.Forms.RadioButton()
        Me.optOutput_Resize_Flg3 = New System.Windows.Forms.RadioButton()
        Me.optOutput_Resize_Flg1 = New System.Windows.Forms.RadioButton()
        Me.optOutput_Resize_Flg4 = New System.Windows.Forms.RadioButton()
        Me.optOutput_Resize_Flg0 = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkSaveFileCName_Flg = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSaveFileCName = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.chkSaveFileCName_Pos2 = New System.Windows.Forms.RadioButton()
        Me.chkSaveFileCName_Pos1 = New System.Windows.Forms.RadioButton()
        Me.chkSaveFileCName_Pos0 = New System.Windows.Forms.RadioButton()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkSaveFileNoName_Pos1 = New System.Windows.Forms.RadioButton()
        Me.chkSaveFileNoName_Pos0 = New System.Windows.Forms.RadioButton()
        Me.chkSaveFileNoName_Flg = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.numSaveFileNoName_Keta = New System.Windows.Forms.NumericUpDown()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkSaveFileNewName_Flg = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSaveFileNewName = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chkOutput_Overwrite_Flg = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkDirect_Bitmpa_File_Create_Flg = New System.Windows.Forms.CheckBox()
        Me.trkJpg_Quality_Flg = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.optOutput_Image_Format4 = New System.Windows.Forms.RadioButton()
        Me.optOutput_Image_Format3 = New System.Windows.Forms.RadioButton()
        Me.optOutput_Image_Format2 = New System.Windows.Forms.RadioButton()
        Me.optOutput_Image_Format1 = New System.Windows.Forms.RadioButton()
        Me.optOutput_Image_Format0 = New System.Windows.Forms.RadioButton()
        Me.chkOutput_Image_Format_Flg = New System.Windows.Forms.CheckBox()
        Me.chkDelMotoImageFile = New System.Windows.Forms.CheckBox()
        Me.chkMsgbox_Show_Flg = New System.Windows.Forms.CheckBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.chkExifOrientation_Flg = New System.Windows.Forms.CheckBox()
        Me.chkNegative_Image_Flg = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.optstr_Inner_Position1 = New System.Windows.Forms.RadioButton()
        Me.optstr_Inner_Position0 = New System.Windows.Forms.RadioButton()
        Me.optstr_Inner_Position7 = New System.Windows.Forms.RadioButton()
        Me.optstr_Inner_Position6 = New System.Windows.Forms.RadioButton()
        Me.optstr_Inner_Position5 = New System.Windows.Forms.RadioButton()
        Me.optstr_Inner_Position4 = New System.Windows.Forms.RadioButton()
        Me.optstr_Inner_Position3 = New System.Windows.Forms.RadioButton()
        Me.optstr_Inner_Position2 = New System.Windows.Forms.RadioButton()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnFolder_search_Stop_Flg = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button9 = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numOutput_chohen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        CType(Me.numOutput_Percent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.numWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.numSaveFileNoName_Keta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.trkJpg_Quality_Flg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルToolStripMenuItem, Me.一括設定ToolStripMenuItem, Me.補助機能ToolStripMenuItem, Me.ヘルプToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(504, 24)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルToolStripMenuItem
        '
        Me.ファイルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイル選択ToolStripMenuItem, Me.フォルダ内の画像を選択ToolStripMenuItem, Me.詳細リストから作成ToolStripMenuItem, Me.ToolStripMenuItem1, Me.現在の設定を保存するToolStripMenuItem, Me.保存した設定を読み込むToolStripMenuItem, Me.ToolStripMenuItem2, Me.終了ToolStripMenuItem})
        Me.ファイルToolStripMenuItem.Name = "ファイルToolStripMenuItem"
        Me.ファイルToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.ファイルToolStripMenuItem.Text = "ファイル"
        '
        'ファイル選択ToolStripMenuItem
        '
        Me.ファイル選択ToolStripMenuItem.Name = "ファイル選択ToolStripMenuItem"
        Me.ファイル選択ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ファイル選択ToolStripMenuItem.Text = "ファイル選択"
        '
        'フォルダ内の画像を選択ToolStripMenuItem
        '
        Me.フォルダ内の画像を選択ToolStripMenuItem.Name = "フォルダ内の画像を選択ToolStripMenuItem"
        Me.フォルダ内の画像を選択ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.フォルダ内の画像を選択ToolStripMenuItem.Text = "フォルダ内の画像を選択"
        '
        '詳細リストから作成ToolStripMenuItem
        '
        Me.詳細リストから作成ToolStripMenuItem.Name = "詳細リストから作成ToolStripMenuItem"
        Me.詳細リストから作成ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.詳細リストから作成ToolStripMenuItem.Text = "リストアップしてから作成"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(198, 6)
        '
        '現在の設定を保存するToolStripMenuItem
        '
        Me.現在の設定を保存するToolStripMenuItem.Name = "現在の設定を保存するToolStripMenuItem"
        Me.現在の設定を保存するToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.現在の設定を保存するToolStripMenuItem.Text = "現在の設定を、保存する"
        '
        '保存した設定を読み込むToolStripMenuItem
        '
        Me.保存した設定を読み込むToolStripMenuItem.Name = "保存した設定を読み込むToolStripMenuItem"
        Me.保存した設定を読み込むToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.保存した設定を読み込むToolStripMenuItem.Text = "保存した設定を、読み込む"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(198, 6)
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.終了ToolStripMenuItem.Text = "終了"
        '
        '一括設定ToolStripMenuItem
        '
        Me.一括設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PHDToolStripMenuItem, Me.XGAToolStripMenuItem, Me.SVGAToolStripMenuItem, Me.VGAToolStripMenuItem, Me.WQVGAToolStripMenuItem, Me.QVGAToolStripMenuItem})
        Me.一括設定ToolStripMenuItem.Name = "一括設定ToolStripMenuItem"
        Me.一括設定ToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.一括設定ToolStripMenuItem.Text = "一括設定"
        '
        'PHDToolStripMenuItem
        '
        Me.PHDToolStripMenuItem.Name = "PHDToolStripMenuItem"
        Me.PHDToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.PHDToolStripMenuItem.Text = "720p/HD（1280×720）"
        '
        'XGAToolStripMenuItem
        '
        Me.XGAToolStripMenuItem.Name = "XGAToolStripMenuItem"
        Me.XGAToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.XGAToolStripMenuItem.Text = "XGA（1024×768）"
        '
        'SVGAToolStripMenuItem
        '
        Me.SVGAToolStripMenuItem.Name = "SVGAToolStripMenuItem"
        Me.SVGAToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.SVGAToolStripMenuItem.Text = "SVGA（800×600）"
        '
        'VGAToolStripMenuItem
        '
        Me.VGAToolStripMenuItem.Name = "VGAToolStripMenuItem"
        Me.VGAToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.VGAToolStripMenuItem.Text = "VGA（640×480）"
        '
        'WQVGAToolStripMenuItem
        '
        Me.WQVGAToolStripMenuItem.Name = "WQVGAToolStripMenuItem"
        Me.WQVGAToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.WQVGAToolStripMenuItem.Text = "WQVGA（400×240）"
        '
        'QVGAToolStripMenuItem
        '
        Me.QVGAToolStripMenuItem.Name = "QVGAToolStripMenuItem"
        Me.QVGAToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.QVGAToolStripMenuItem.Text = "QVGA（320×240）"
        '
        '補助機能ToolStripMenuItem
        '
        Me.補助機能ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.画像を一括してWebPに変換するToolStripMenuItem})
        Me.補助機能ToolStripMenuItem.Name = "補助機能ToolStripMenuItem"
        Me.補助機能ToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.補助機能ToolStripMenuItem.Text = "補助機能"
        '
        '画像を一括してWebPに変換するToolStripMenuItem
        '
        Me.画像を一括してWebPに変換するToolStripMenuItem.Name = "画像を一括してWebPに変換するToolStripMenuItem"
        Me.画像を一括してWebPに変換するToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.画像を一括してWebPに変換するToolStripMenuItem.Text = "画像を一括してWebPに変換する"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadmeToolStripMenuItem, Me.ご利用者様向けの説明書ToolStripMenuItem})
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ"
        '
        'ReadmeToolStripMenuItem
        '
        Me.ReadmeToolStripMenuItem.Name = "ReadmeToolStripMenuItem"
        Me.ReadmeToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ReadmeToolStripMenuItem.Text = "readme"
        '
        'ご利用者様向けの説明書ToolStripMenuItem
        '
        Me.ご利用者様向けの説明書ToolStripMenuItem.Name = "ご利用者様向けの説明書ToolStripMenuItem"
        Me.ご利用者様向けの説明書ToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ご利用者様向けの説明書ToolStripMenuItem.Text = "ご利用者様向けの説明書"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Cornsilk
        Me.Button8.Location = New System.Drawing.Point(26, 469)
        Me.Button8.Margin = New System.Windows.Forms.Padding(4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(114, 45)
        Me.Button8.TabIndex = 8
        Me.Button8.Text = "リストアップ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "してから作成"
        Me.ToolTip1.SetToolTip(Me.Button8, "リサイズする画像ファイルを複数、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "予め指定してリストアップしてから" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "リサイズする際の選択ボタン" &
                "です。")
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Linen
        Me.Button4.Location = New System.Drawing.Point(147, 469)
        Me.Button4.Margin = New System.Windows.Forms.Padding(4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(168, 45)
        Me.Button4.TabIndex = 10
        Me.Button4.Text = "フォルダから一覧の作成"
        Me.ToolTip1.SetToolTip(Me.Button4, "リサイズする画像ファイルをが入っているフォルダを指定して、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "フォルダの画像を一括してリサイズ" &
                "する際の選択ボタンです。")
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.MistyRose
        Me.Button1.Location = New System.Drawing.Point(322, 469)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(168, 45)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "ファイルダイアログから選択"
        Me.ToolTip1.SetToolTip(Me.Button1, "リサイズする画像ファイルを複数、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "個別に指定してリサイズする際の" &
                "選択ボタンです。")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(26, 71)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(464, 390)
        Me.TabControl1.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Button7)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(456, 362)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "出力設定１"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(215, 320)
        Me.Button7.Margin = New System.Windows.Forms.Padding(4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(226, 29)
        Me.Button7.TabIndex = 28
        Me.Button7.Text = "現在の設定のモデル・プレビュー"
        Me.ToolTip1.SetToolTip(Me.Button7, "現在の設定で、リサイズした場合の結果と、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ファイル名設定(メニューバーに表示)" &
                "を、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "擬似的に、プレビューできます。")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.numOutput_chohen)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 249)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(410, 56)
        Me.GroupBox4.TabIndex = 24
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "長辺のサイズの設定"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(378, 16)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 22)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "px"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(23, 19)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(241, 22)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "幅か高さの長いほうの辺のサイズ"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numOutput_chohen
        '
        Me.numOutput_chohen.Location = New System.Drawing.Point(304, 18)
        Me.numOutput_chohen.Margin = New System.Windows.Forms.Padding(4)
        Me.numOutput_chohen.Maximum = New Decimal(New Integer() {4096, 0, 0, 0})
        Me.numOutput_chohen.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.numOutput_chohen.Name = "numOutput_chohen"
        Me.numOutput_chohen.Size = New System.Drawing.Size(68, 23)
        Me.numOutput_chohen.TabIndex = 0
        Me.numOutput_chohen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numOutput_chohen.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label23)
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.Controls.Add(Me.numOutput_Percent)
        Me.GroupBox9.Location = New System.Drawing.Point(7, 125)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox9.Size = New System.Drawing.Size(410, 56)
        Me.GroupBox9.TabIndex = 24
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "拡大縮小倍率の設定"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(378, 16)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(19, 22)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "％"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(93, 19)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(172, 22)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "拡大縮小倍率"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numOutput_Percent
        '
        Me.numOutput_Percent.Location = New System.Drawing.Point(315, 18)
        Me.numOutput_Percent.Margin = New System.Windows.Forms.Padding(4)
        Me.numOutput_Percent.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.numOutput_Percent.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numOutput_Percent.Name = "numOutput_Percent"
        Me.numOutput_Percent.Size = New System.Drawing.Size(57, 23)
        Me.numOutput_Percent.TabIndex = 0
        Me.numOutput_Percent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numOutput_Percent.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkOutput_Path_Flg)
        Me.GroupBox5.Controls.Add(Me.Button2)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.txtOutput_Path)
        Me.GroupBox5.Location = New System.Drawing.Point(27, 226)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox5.Size = New System.Drawing.Size(414, 86)
        Me.GroupBox5.TabIndex = 27
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "出力パス設定"
        '
        'chkOutput_Path_Flg
        '
        Me.chkOutput_Path_Flg.AutoSize = True
        Me.chkOutput_Path_Flg.Location = New System.Drawing.Point(209, 22)
        Me.chkOutput_Path_Flg.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOutput_Path_Flg.Name = "chkOutput_Path_Flg"
        Me.chkOutput_Path_Flg.Size = New System.Drawing.Size(173, 19)
        Me.chkOutput_Path_Flg.TabIndex = 27
        Me.chkOutput_Path_Flg.Text = "元の画像と同じパスに出力する"
        Me.ToolTip1.SetToolTip(Me.chkOutput_Path_Flg, "元の画像があるフォルダと同じフォルダに出力されます")
        Me.chkOutput_Path_Flg.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(380, 50)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(27, 24)
        Me.Button2.TabIndex = 24
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(7, 50)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(162, 24)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "リサイズ画像の出力先パス"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label10, "右側の「...」ボタンにて設定し、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "テキストボッ" &
                "クスに示されたフォルダに、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "リサイズ処理を行った画像ファイ" &
                "ルが出力されます。")
        '
        'txtOutput_Path
        '
        Me.txtOutput_Path.Location = New System.Drawing.Point(188, 50)
        Me.txtOutput_Path.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOutput_Path.Name = "txtOutput_Path"
        Me.txtOutput_Path.ReadOnly = True
        Me.txtOutput_Path.Size = New System.Drawing.Size(185, 23)
        Me.txtOutput_Path.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.txtOutput_Path, "右側の「...」ボタンにて設定し、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "テキストボックスに示されたフォル" &
                "ダに、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "リサイズ処理を行った画像ファイルが出力され" &
                "ます。")
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label1)
        Me.GroupBox8.Controls.Add(Me.Label4)
        Me.GroupBox8.Controls.Add(Me.numWidth)
        Me.GroupBox8.Controls.Add(Me.numHeight)
        Me.GroupBox8.Controls.Add(Me.Label2)
        Me.GroupBox8.Controls.Add(Me.Label3)
        Me.GroupBox8.Location = New System.Drawing.Point(27, 25)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox8.Size = New System.Drawing.Size(410, 56)
        Me.GroupBox8.TabIndex = 23
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "サイズ指定"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 19)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "指定の画像のサイズ"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(299, 20)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 24)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "高さ"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numWidth
        '
        Me.numWidth.Location = New System.Drawing.Point(218, 19)
        Me.numWidth.Margin = New System.Windows.Forms.Padding(4)
        Me.numWidth.Maximum = New Decimal(New Integer() {4096, 0, 0, 0})
        Me.numWidth.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.numWidth.Name = "numWidth"
        Me.numWidth.Size = New System.Drawing.Size(61, 23)
        Me.numWidth.TabIndex = 0
        Me.numWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numWidth.Value = New Decimal(New Integer() {1024, 0, 0, 0})
        '
        'numHeight
        '
        Me.numHeight.Location = New System.Drawing.Point(341, 19)
        Me.numHeight.Margin = New System.Windows.Forms.Padding(4)
        Me.numHeight.Maximum = New Decimal(New Integer() {4096, 0, 0, 0})
        Me.numHeight.Minimum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.numHeight.Name = "numHeight"
        Me.numHeight.Size = New System.Drawing.Size(61, 23)
        Me.numHeight.TabIndex = 0
        Me.numHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numHeight.Value = New Decimal(New Integer() {180, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(279, 19)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 24)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "ｘ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(175, 20)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 24)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "幅"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optOutput_Resize_Flg2)
        Me.GroupBox1.Controls.Add(Me.optOutput_Resize_Flg5)
        Me.GroupBox1.Controls.Add(Me.optOutput_Resize_Flg3)
        Me.GroupBox1.Controls.Add(Me.optOutput_Resize_Flg1)
        Me.GroupBox1.Controls.Add(Me.optOutput_Resize_Flg4)
        Me.GroupBox1.Controls.Add(Me.optOutput_Resize_Flg0)
        Me.GroupBox1.Location = New System.Drawing.Point(27, 92)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(410, 124)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "リサイズの方法"
        '
        'optOutput_Resize_Flg2
        '
        Me.optOutput_Resize_Flg2.AutoSize = True
        Me.optOutput_Resize_Flg2.Location = New System.Drawing.Point(14, 22)
        Me.optOutput_Resize_Flg2.Margin = New System.Windows.Forms.Padding(4)
        Me.optOutput_Resize_Flg2.Name = "optOutput_Resize_Flg2"
        Me.optOutput_Resize_Flg2.Size = New System.Drawing.Size(178, 19)
        Me.optOutput_Resize_Flg2.TabIndex = 0
        Me.optOutput_Resize_Flg2.TabStop = True
        Me.optOutput_Resize_Flg2.Text = "幅を指定してアスペクト比は固定"
        Me.ToolTip1.SetToolTip(Me.optOutput_Resize_Flg2, "サイズ指定枠にて指定した、リサイズ後の幅に従い" & Global.Microsoft.VisualBasic.ChrW(13) &
                Global.Microsoft.VisualBasic.ChrW(10) & "縦横比はそのままのリサイズした画像が得られます。")
        Me.optOutput_Resize_Flg2.UseVisualStyleBackColor = True
        '
        'optOutput_Resize_Flg5
        '
        Me.optOutput_Resize_Flg5.AutoSize = True
        Me.optOutput_Resize_Flg5.Location = New System.Drawing.Point(14, 96)
        Me.optOutput_Resize_Flg5.Margin = New System.Windows.Forms.Padding(4)
        Me.optOutput_Resize_Flg5.Name = "optOutput_Resize_Flg5"
        Me.optOutput_Resize_Flg5.Size = New System.Drawing.Size(190, 19)
        Me.optOutput_Resize_Flg5.TabIndex = 0
        Me.optOutput_Resize_Flg5.TabStop = True
        Me.optOutput_Resize_Flg5.Text = "長辺を指定してアスペクト比は固定"
        Me.optOutput_Resize_Flg5.UseVisualStyleBackColor = True
        '
        'optOutput_Resize_Flg3
        '
        Me.optOutput_Resize_Flg3.AutoSize = True
        Me.optOutput_Resize_Flg3.Location = New System.Drawing.Point(14, 59)
        Me.optOutput_Resize_Flg3.Margin = New System.Windows.Forms.Padding(4)
        Me.optOutput_Resize_Flg3.Name = "optOutput_Resize_Flg3"
        Me.optOutput_Resize_Flg3.Size = New System.Drawing.Size(186, 19)
        Me.optOutput_Resize_Flg3.TabIndex = 0
        Me.optOutput_Resize_Flg3.TabStop = True
        Me.optOutput_Resize_Flg3.Text = "高さを指定してアスペクト比は固定"
        Me.ToolTip1.SetToolTip(Me.optOutput_Resize_Flg3, "サイズ指定枠にて指定した、リサイズ後の高さに従い" & Global.Microsoft.VisualBasic.ChrW(13) &
                Global.Microsoft.VisualBasic.ChrW(10) & "縦横比はそのままのリサイズした画像が得られます。")
        Me.optOutput_Resize_Flg3.UseVisualStyleBackColor = True
        '
        'optOutput_Resize_Flg1
        '
        Me.optOutput_Resize_Flg1.AutoSize = True
        Me.optOutput_Resize_Flg1.Location = New System.Drawing.Point(245, 59)
        Me.optOutput_Resize_Flg1.Margin = New System.Windows.Forms.Padding(4)
        Me.optOutput_Resize_Flg1.Name = "optOutput_Resize_Flg1"
        Me.optOutput_Resize_Flg1.Size = New System.Drawing.Size(130, 19)
        Me.optOutput_Resize_Flg1.TabIndex = 0
        Me.optOutput_Resize_Flg1.TabStop = True
        Me.optOutput_Resize_Flg1.Text = "拡大縮小倍率を指定"
        Me.ToolTip1.SetToolTip(Me.optOutput_Resize_Flg1, "拡大縮小倍率の設定枠にて指定した、倍率に従った" & Global.Microsoft.VisualBasic.ChrW(13) &
                Global.Microsoft.VisualBasic.ChrW(10) & "縦横比はそのままのリサイズした画像が得られます。")
        Me.optOutput_Resize_Flg1.UseVisualStyleBackColor = True
        '
        'optOutput_Resize_Flg4
        '
        Me.optOutput_Resize_Flg4.AutoSize = True
        Me.optOutput_Resize_Flg4.Location = New System.Drawing.Point(245, 96)
        Me.optOutput_Resize_Flg4.Margin = New System.Windows.Forms.Padding(4)
        Me.optOutput_Resize_Flg4.Name = "optOutput_Resize_Flg4"
        Me.optOutput_Resize_Flg4.Size = New System.Drawing.Size(115, 19)
        Me.optOutput_Resize_Flg4.TabIndex = 0
        Me.optOutput_Resize_Flg4.TabStop = True
        Me.optOutput_Resize_Flg4.Text = "サイズは変更しない"
        Me.ToolTip1.SetToolTip(Me.optOutput_Resize_Flg4, "リサイズを行わず、元画像と同じ大きさの画像が得られます。")
        Me.optOutput_Resize_Flg4.UseVisualStyleBackColor = True
        '
        'optOutput_Resize_Flg0
        '
        Me.optOutput_Resize_Flg0.AutoSize = True
        Me.optOutput_Resize_Flg0.Location = New System.Drawing.Point(245, 22)
        Me.optOutput_Resize_Flg0.Margin = New System.Windows.Forms.Padding(4)
        Me.optOutput_Resize_Flg0.Name = "optOutput_Resize_Flg0"
        Me.optOutput_Resize_Flg0.Size = New System.Drawing.Size(99, 19)
        Me.optOutput_Resize_Flg0.TabIndex = 0
        Me.optOutput_Resize_Flg0.TabStop = True
        Me.optOutput_Resize_Flg0.Text = "幅と高さを指定"
        Me.ToolTip1.SetToolTip(Me.optOutput_Resize_Flg0, "サイズ指定枠にて指定した、リサイズ後の幅と高さを" & Global.Microsoft.VisualBasic.ChrW(13) &
                Global.Microsoft.VisualBasic.ChrW(10) & "両方を適用してリサイズした画像が得られます。")
        Me.optOutput_Resize_Flg0.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(456, 362)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "ファイル名設定"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.chkSaveFileCName_Flg)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.txtSaveFileCName)
        Me.Panel3.Controls.Add(Me.GroupBox10)
        Me.Panel3.Controls.Add(Me.Button3)
        Me.Panel3.Location = New System.Drawing.Point(30, 211)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(399, 138)
        Me.Panel3.TabIndex = 39
        '
        'chkSaveFileCName_Flg
        '
        Me.chkSaveFileCName_Flg.AutoSize = True
        Me.chkSaveFileCName_Flg.Location = New System.Drawing.Point(62, 15)
        Me.chkSaveFileCName_Flg.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSaveFileCName_Flg.Name = "chkSaveFileCName_Flg"
        Me.chkSaveFileCName_Flg.Size = New System.Drawing.Size(247, 19)
        Me.chkSaveFileCName_Flg.TabIndex = 28
        Me.chkSaveFileCName_Flg.Text = "リサイズ後の画像ファイル名に、文字を付加する"
        Me.ToolTip1.SetToolTip(Me.chkSaveFileCName_Flg, "チェックを入れると、この枠にある" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "テキ" &
                "ストボックスに示された文字列が、ファイル名に付加されます。")
        Me.chkSaveFileCName_Flg.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(21, 105)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 24)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "付加する文字列"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSaveFileCName
        '
        Me.txtSaveFileCName.Location = New System.Drawing.Point(164, 105)
        Me.txtSaveFileCName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSaveFileCName.Name = "txtSaveFileCName"
        Me.txtSaveFileCName.ReadOnly = True
        Me.txtSaveFileCName.Size = New System.Drawing.Size(185, 23)
        Me.txtSaveFileCName.TabIndex = 10
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.chkSaveFileCName_Pos2)
        Me.GroupBox10.Controls.Add(Me.chkSaveFileCName_Pos1)
        Me.GroupBox10.Controls.Add(Me.chkSaveFileCName_Pos0)
        Me.GroupBox10.Location = New System.Drawing.Point(66, 42)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox10.Size = New System.Drawing.Size(317, 51)
        Me.GroupBox10.TabIndex = 36
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "文字列の付加位置"
        '
        'chkSaveFileCName_Pos2
        '
        Me.chkSaveFileCName_Pos2.AutoSize = True
        Me.chkSaveFileCName_Pos2.Location = New System.Drawing.Point(174, 25)
        Me.chkSaveFileCName_Pos2.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSaveFileCName_Pos2.Name = "chkSaveFileCName_Pos2"
        Me.chkSaveFileCName_Pos2.Size = New System.Drawing.Size(118, 19)
        Me.chkSaveFileCName_Pos2.TabIndex = 35
        Me.chkSaveFileCName_Pos2.TabStop = True
        Me.chkSaveFileCName_Pos2.Text = "末尾に処理年月日"
        Me.ToolTip1.SetToolTip(Me.chkSaveFileCName_Pos2, "ファイル名の末尾に指定した文字列ではなく" & Global.Microsoft.VisualBasic.ChrW(13) &
                Global.Microsoft.VisualBasic.ChrW(10) & "リサイズ処理を行った年月日を「2014_08_27」という形で付加します。")
        Me.chkSaveFileCName_Pos2.UseVisualStyleBackColor = True
        '
        'chkSaveFileCName_Pos1
        '
        Me.chkSaveFileCName_Pos1.AutoSize = True
        Me.chkSaveFileCName_Pos1.Location = New System.Drawing.Point(103, 25)
        Me.chkSaveFileCName_Pos1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSaveFileCName_Pos1.Name = "chkSaveFileCName_Pos1"
        Me.chkSaveFileCName_Pos1.Size = New System.Drawing.Size(49, 19)
        Me.chkSaveFileCName_Pos1.TabIndex = 35
        Me.chkSaveFileCName_Pos1.TabStop = True
        Me.chkSaveFileCName_Pos1.Text = "末尾"
        Me.chkSaveFileCName_Pos1.UseVisualStyleBackColor = True
        '
        'chkSaveFileCName_Pos0
        '
        Me.chkSaveFileCName_Pos0.AutoSize = True
        Me.chkSaveFileCName_Pos0.Location = New System.Drawing.Point(30, 25)
        Me.chkSaveFileCName_Pos0.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSaveFileCName_Pos0.Name = "chkSaveFileCName_Pos0"
        Me.chkSaveFileCName_Pos0.Size = New System.Drawing.Size(49, 19)
        Me.chkSaveFileCName_Pos0.TabIndex = 35
        Me.chkSaveFileCName_Pos0.TabStop = True
        Me.chkSaveFileCName_Pos0.Text = "先頭"
        Me.chkSaveFileCName_Pos0.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(357, 105)
        Me.Button3.Margin = New System.Windows.Forms.Padding(4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(27, 24)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "..."
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.chkSaveFileNoName_Flg)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.numSaveFileNoName_Keta)
        Me.Panel2.Location = New System.Drawing.Point(30, 98)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(399, 106)
        Me.Panel2.TabIndex = 38
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkSaveFileNoName_Pos1)
        Me.GroupBox3.Controls.Add(Me.chkSaveFileNoName_Pos0)
        Me.GroupBox3.Location = New System.Drawing.Point(64, 40)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(170, 51)
        Me.GroupBox3.TabIndex = 36
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "連番の付加位置"
        Me.ToolTip1.SetToolTip(Me.GroupBox3, "ファイル名のどこに通し番号を付加するのか設定します。")
        '
        'chkSaveFileNoName_Pos1
        '
        Me.chkSaveFileNoName_Pos1.AutoSize = True
        Me.chkSaveFileNoName_Pos1.Location = New System.Drawing.Point(103, 25)
        Me.chkSaveFileNoName_Pos1.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSaveFileNoName_Pos1.Name = "chkSaveFileNoName_Pos1"
        Me.chkSaveFileNoName_Pos1.Size = New System.Drawing.Size(49, 19)
        Me.chkSaveFileNoName_Pos1.TabIndex = 35
        Me.chkSaveFileNoName_Pos1.TabStop = True
        Me.chkSaveFileNoName_Pos1.Text = "末尾"
        Me.chkSaveFileNoName_Pos1.UseVisualStyleBackColor = True
        '
        'chkSaveFileNoName_Pos0
        '
        Me.chkSaveFileNoName_Pos0.AutoSize = True
        Me.chkSaveFileNoName_Pos0.Location = New System.Drawing.Point(30, 25)
        Me.chkSaveFileNoName_Pos0.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSaveFileNoName_Pos0.Name = "chkSaveFileNoName_Pos0"
        Me.chkSaveFileNoName_Pos0.Size = New System.Drawing.Size(49, 19)
        Me.chkSaveFileNoName_Pos0.TabIndex = 35
        Me.chkSaveFileNoName_Pos0.TabStop = True
        Me.chkSaveFileNoName_Pos0.Text = "先頭"
        Me.chkSaveFileNoName_Pos0.UseVisualStyleBackColor = True
        '
        'chkSaveFileNoName_Flg
        '
        Me.chkSaveFileNoName_Flg.AutoSize = True
        Me.chkSaveFileNoName_Flg.Location = New System.Drawing.Point(62, 12)
        Me.chkSaveFileNoName_Flg.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSaveFileNoName_Flg.Name = "chkSaveFileNoName_Flg"
        Me.chkSaveFileNoName_Flg.Size = New System.Drawing.Size(247, 19)
        Me.chkSaveFileNoName_Flg.TabIndex = 29
        Me.chkSaveFileNoName_Flg.Text = "リサイズ後の画像ファイル名に、連番を付加する"
        Me.ToolTip1.SetToolTip(Me.chkSaveFileNoName_Flg, "ファイル名の以下での指定箇所に、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "処理が終わったフ" &
                "ァイル順に、ファイル名に通し番号が、付加され保存されます。")
        Me.chkSaveFileNoName_Flg.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(241, 61)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 24)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "桁数"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numSaveFileNoName_Keta
        '
        Me.numSaveFileNoName_Keta.Location = New System.Drawing.Point(322, 61)
        Me.numSaveFileNoName_Keta.Margin = New System.Windows.Forms.Padding(4)
        Me.numSaveFileNoName_Keta.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numSaveFileNoName_Keta.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSaveFileNoName_Keta.Name = "numSaveFileNoName_Keta"
        Me.numSaveFileNoName_Keta.Size = New System.Drawing.Size(62, 23)
        Me.numSaveFileNoName_Keta.TabIndex = 30
        Me.numSaveFileNoName_Keta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.numSaveFileNoName_Keta, "通し番号の空白桁に「0」が付く桁数を指定します。")
        Me.numSaveFileNoName_Keta.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.chkSaveFileNewName_Flg)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtSaveFileNewName)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Location = New System.Drawing.Point(30, 10)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(399, 80)
        Me.Panel1.TabIndex = 37
        '
        'chkSaveFileNewName_Flg
        '
        Me.chkSaveFileNewName_Flg.AutoSize = True
        Me.chkSaveFileNewName_Flg.Location = New System.Drawing.Point(62, 12)
        Me.chkSaveFileNewName_Flg.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSaveFileNewName_Flg.Name = "chkSaveFileNewName_Flg"
        Me.chkSaveFileNewName_Flg.Size = New System.Drawing.Size(232, 19)
        Me.chkSaveFileNewName_Flg.TabIndex = 34
        Me.chkSaveFileNewName_Flg.Text = "リサイズ後の画像に新しいファイル名を与える"
        Me.ToolTip1.SetToolTip(Me.chkSaveFileNewName_Flg, "チェックを入れると、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "テキストボッ" &
                "クスに示されたファイル名を基本として、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "リサイ" &
                "ズした画像ファイルが出力されます。")
        Me.chkSaveFileNewName_Flg.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(19, 44)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(122, 24)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "新しいファイル名"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSaveFileNewName
        '
        Me.txtSaveFileNewName.Location = New System.Drawing.Point(164, 44)
        Me.txtSaveFileNewName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSaveFileNewName.Name = "txtSaveFileNewName"
        Me.txtSaveFileNewName.ReadOnly = True
        Me.txtSaveFileNewName.Size = New System.Drawing.Size(185, 23)
        Me.txtSaveFileNewName.TabIndex = 33
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(357, 44)
        Me.Button5.Margin = New System.Windows.Forms.Padding(4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(27, 24)
        Me.Button5.TabIndex = 31
        Me.Button5.Text = "..."
        Me.Button5.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.chkOutput_Overwrite_Flg)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.chkDelMotoImageFile)
        Me.TabPage3.Controls.Add(Me.chkMsgbox_Show_Flg)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Size = New System.Drawing.Size(456, 362)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "出力設定２"
        '
        'chkOutput_Overwrite_Flg
        '
        Me.chkOutput_Overwrite_Flg.AutoSize = True
        Me.chkOutput_Overwrite_Flg.Location = New System.Drawing.Point(175, 211)
        Me.chkOutput_Overwrite_Flg.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOutput_Overwrite_Flg.Name = "chkOutput_Overwrite_Flg"
        Me.chkOutput_Overwrite_Flg.Size = New System.Drawing.Size(226, 19)
        Me.chkOutput_Overwrite_Flg.TabIndex = 14
        Me.chkOutput_Overwrite_Flg.Text = "同名ファイルがあった場合、常に上書きする"
        Me.ToolTip1.SetToolTip(Me.chkOutput_Overwrite_Flg, "出力先フォルダ内に、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "同名のファイルがあっ" &
                "た場合上書きして出力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "チェックをが外れ" &
                "ている場合は、別名が与えられて出力されます。")
        Me.chkOutput_Overwrite_Flg.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkDirect_Bitmpa_File_Create_Flg)
        Me.GroupBox2.Controls.Add(Me.trkJpg_Quality_Flg)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.optOutput_Image_Format4)
        Me.GroupBox2.Controls.Add(Me.optOutput_Image_Format3)
        Me.GroupBox2.Controls.Add(Me.optOutput_Image_Format2)
        Me.GroupBox2.Controls.Add(Me.optOutput_Image_Format1)
        Me.GroupBox2.Controls.Add(Me.optOutput_Image_Format0)
        Me.GroupBox2.Controls.Add(Me.chkOutput_Image_Format_Flg)
        Me.GroupBox2.Location = New System.Drawing.Point(37, 19)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox2.Size = New System.Drawing.Size(399, 166)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "出力画像形式"
        '
        'chkDirect_Bitmpa_File_Create_Flg
        '
        Me.chkDirect_Bitmpa_File_Create_Flg.AutoSize = True
        Me.chkDirect_Bitmpa_File_Create_Flg.Location = New System.Drawing.Point(182, 121)
        Me.chkDirect_Bitmpa_File_Create_Flg.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDirect_Bitmpa_File_Create_Flg.Name = "chkDirect_Bitmpa_File_Create_Flg"
        Me.chkDirect_Bitmpa_File_Create_Flg.Size = New System.Drawing.Size(172, 19)
        Me.chkDirect_Bitmpa_File_Create_Flg.TabIndex = 14
        Me.chkDirect_Bitmpa_File_Create_Flg.Text = "bmpをバイナリで直接出力する"
        Me.chkDirect_Bitmpa_File_Create_Flg.UseVisualStyleBackColor = True
        '
        'trkJpg_Quality_Flg
        '
        Me.trkJpg_Quality_Flg.Location = New System.Drawing.Point(315, 90)
        Me.trkJpg_Quality_Flg.Margin = New System.Windows.Forms.Padding(4)
        Me.trkJpg_Quality_Flg.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.trkJpg_Quality_Flg.Name = "trkJpg_Quality_Flg"
        Me.trkJpg_Quality_Flg.Size = New System.Drawing.Size(62, 23)
        Me.trkJpg_Quality_Flg.TabIndex = 23
        Me.trkJpg_Quality_Flg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.trkJpg_Quality_Flg, "出力する際に、jpg画像の品質を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "数値が" &
                "小さいほど、荒く軽いファイルになります。")
        Me.trkJpg_Quality_Flg.Value = New Decimal(New Integer() {75, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(164, 89)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 24)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "jpg画像の品質："
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optOutput_Image_Format4
        '
        Me.optOutput_Image_Format4.AutoSize = True
        Me.optOutput_Image_Format4.Location = New System.Drawing.Point(324, 54)
        Me.optOutput_Image_Format4.Margin = New System.Windows.Forms.Padding(4)
        Me.optOutput_Image_Format4.Name = "optOutput_Image_Format4"
        Me.optOutput_Image_Format4.Size = New System.Drawing.Size(56, 19)
        Me.optOutput_Image_Format4.TabIndex = 0
        Me.optOutput_Image_Format4.TabStop = True
        Me.optOutput_Image_Format4.Text = "WebP"
        Me.optOutput_Image_Format4.UseVisualStyleBackColor = True
        '
        'optOutput_Image_Format3
        '
        Me.optOutput_Image_Format3.AutoSize = True
        Me.optOutput_Image_Format3.Location = New System.Drawing.Point(259, 54)
        Me.optOutput_Image_Format3.Margin = New System.Windows.Forms.Padding(4)
        Me.optOutput_Image_Format3.Name = "optOutput_Image_Format3"
        Me.optOutput_Image_Format3.Size = New System.Drawing.Size(46, 19)
        Me.optOutput_Image_Format3.TabIndex = 0
        Me.optOutput_Image_Format3.TabStop = True
        Me.optOutput_Image_Format3.Text = "png"
        Me.optOutput_Image_Format3.UseVisualStyleBackColor = True
        '
        'optOutput_Image_Format2
        '
        Me.optOutput_Image_Format2.AutoSize = True
        Me.optOutput_Image_Format2.Location = New System.Drawing.Point(189, 54)
        Me.optOutput_Image_Format2.Margin = New System.Windows.Forms.Padding(4)
        Me.optOutput_Image_Format2.Name = "optOutput_Image_Format2"
        Me.optOutput_Image_Format2.Size = New System.Drawing.Size(39, 19)
        Me.optOutput_Image_Format2.TabIndex = 0
        Me.optOutput_Image_Format2.TabStop = True
        Me.optOutput_Image_Format2.Text = "gif"
        Me.optOutput_Image_Format2.UseVisualStyleBackColor = True
        '
        'optOutput_Image_Format1
        '
        Me.optOutput_Image_Format1.AutoSize = True
        Me.optOutput_Image_Format1.Location = New System.Drawing.Point(121, 54)
        Me.optOutput_Image_Format1.Margin = New System.Windows.Forms.Padding(4)
        Me.optOutput_Image_Format1.Name = "optOutput_Image_Format1"
        Me.optOutput_Image_Format1.Size = New System.Drawing.Size(42, 19)
        Me.optOutput_Image_Format1.TabIndex = 0
        Me.optOutput_Image_Format1.TabStop = True
        Me.optOutput_Image_Format1.Text = "jpg"
        Me.optOutput_Image_Format1.UseVisualStyleBackColor = True
        '
        'optOutput_Image_Format0
        '
        Me.optOutput_Image_Format0.AutoSize = True
        Me.optOutput_Image_Format0.Location = New System.Drawing.Point(44, 54)
        Me.optOutput_Image_Format0.Margin = New System.Windows.Forms.Padding(4)
        Me.optOutput_Image_Format0.Name = "optOutput_Image_Format0"
        Me.optOutput_Image_Format0.Size = New System.Drawing.Size(49, 19)
        Me.optOutput_Image_Format0.TabIndex = 0
        Me.optOutput_Image_Format0.TabStop = True
        Me.optOutput_Image_Format0.Text = "bmp"
        Me.optOutput_Image_Format0.UseVisualStyleBackColor = True
        '
        'chkOutput_Image_Format_Flg
        '
        Me.chkOutput_Image_Format_Flg.AutoSize = True
        Me.chkOutput_Image_Format_Flg.Location = New System.Drawing.Point(24, 22)
        Me.chkOutput_Image_Format_Flg.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOutput_Image_Format_Flg.Name = "chkOutput_Image_Format_Flg"
        Me.chkOutput_Image_Format_Flg.Size = New System.Drawing.Size(283, 19)
        Me.chkOutput_Image_Format_Flg.TabIndex = 2
        Me.chkOutput_Image_Format_Flg.Text = "入力形式と関係なく、以下の形式に統一して出力する"
        Me.ToolTip1.SetToolTip(Me.chkOutput_Image_Format_Flg, "チェックを入れると、指定した画像形式に統一して出力されます。")
        Me.chkOutput_Image_Format_Flg.UseVisualStyleBackColor = True
        '
        'chkDelMotoImageFile
        '
        Me.chkDelMotoImageFile.AutoSize = True
        Me.chkDelMotoImageFile.Location = New System.Drawing.Point(215, 308)
        Me.chkDelMotoImageFile.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDelMotoImageFile.Name = "chkDelMotoImageFile"
        Me.chkDelMotoImageFile.Size = New System.Drawing.Size(182, 19)
        Me.chkDelMotoImageFile.TabIndex = 2
        Me.chkDelMotoImageFile.Text = "変換後に元の画像ファイルを消す"
        Me.chkDelMotoImageFile.UseVisualStyleBackColor = True
        '
        'chkMsgbox_Show_Flg
        '
        Me.chkMsgbox_Show_Flg.AutoSize = True
        Me.chkMsgbox_Show_Flg.Location = New System.Drawing.Point(215, 258)
        Me.chkMsgbox_Show_Flg.Margin = New System.Windows.Forms.Padding(4)
        Me.chkMsgbox_Show_Flg.Name = "chkMsgbox_Show_Flg"
        Me.chkMsgbox_Show_Flg.Size = New System.Drawing.Size(192, 19)
        Me.chkMsgbox_Show_Flg.TabIndex = 2
        Me.chkMsgbox_Show_Flg.Text = "開始＆終了の、通知／確認をする"
        Me.ToolTip1.SetToolTip(Me.chkMsgbox_Show_Flg, "チェックを入れると、処理の開始・終了時に" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "確認のメッセージ" &
                "ボックスが表示されます。")
        Me.chkMsgbox_Show_Flg.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.chkExifOrientation_Flg)
        Me.TabPage4.Controls.Add(Me.chkNegative_Image_Flg)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Size = New System.Drawing.Size(456, 362)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "画像設定"
        '
        'chkExifOrientation_Flg
        '
        Me.chkExifOrientation_Flg.AutoSize = True
        Me.chkExifOrientation_Flg.Location = New System.Drawing.Point(184, 216)
        Me.chkExifOrientation_Flg.Margin = New System.Windows.Forms.Padding(4)
        Me.chkExifOrientation_Flg.Name = "chkExifOrientation_Flg"
        Me.chkExifOrientation_Flg.Size = New System.Drawing.Size(216, 19)
        Me.chkExifOrientation_Flg.TabIndex = 26
        Me.chkExifOrientation_Flg.Text = "EXIFの情報に基づいて画像を回転させる"
        Me.ToolTip1.SetToolTip(Me.chkExifOrientation_Flg, "画像に含まれるEXIFの情報にあわせて" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "回転した画" &
                "像として出力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "スマート" &
                "フォンの写真などで、回転がおかしい場合などは、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
                "ここの設定を入れたり、外したりして試して下さい。")
        Me.chkExifOrientation_Flg.UseVisualStyleBackColor = True
        '
        'chkNegative_Image_Flg
        '
        Me.chkNegative_Image_Flg.AutoSize = True
        Me.chkNegative_Image_Flg.Location = New System.Drawing.Point(184, 255)
        Me.chkNegative_Image_Flg.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNegative_Image_Flg.Name = "chkNegative_Image_Flg"
        Me.chkNegative_Image_Flg.Size = New System.Drawing.Size(132, 19)
        Me.chkNegative_Image_Flg.TabIndex = 5
        Me.chkNegative_Image_Flg.Text = "画像の色を反転させる"
        Me.ToolTip1.SetToolTip(Me.chkNegative_Image_Flg, "チェックを入れると、出力される画像の色が反転します。")
        Me.chkNegative_Image_Flg.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Button6)
        Me.GroupBox7.Controls.Add(Me.optstr_Inner_Position1)
        Me.GroupBox7.Controls.Add(Me.optstr_Inner_Position0)
        Me.GroupBox7.Controls.Add(Me.optstr_Inner_Position7)
        Me.GroupBox7.Controls.Add(Me.optstr_Inner_Position6)
        Me.GroupBox7.Controls.Add(Me.optstr_Inner_Position5)
        Me.GroupBox7.Controls.Add(Me.optstr_Inner_Position4)
        Me.GroupBox7.Controls.Add(Me.optstr_Inner_Position3)
        Me.GroupBox7.Controls.Add(Me.optstr_Inner_Position2)
        Me.GroupBox7.Location = New System.Drawing.Point(70, 25)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox7.Size = New System.Drawing.Size(366, 184)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "画像を回転させる方法"
        Me.ToolTip1.SetToolTip(Me.GroupBox7, "リサイズと同時に、画像を回転・反転させる場合に、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "その" &
                "回転・反転方法を指定します。")
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(237, 141)
        Me.Button6.Margin = New System.Windows.Forms.Padding(4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(108, 29)
        Me.Button6.TabIndex = 1
        Me.Button6.Text = "回転プレビュー"
        Me.ToolTip1.SetToolTip(Me.Button6, "ここでの設定は「回転プレビュー」にて、確認できます。")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'optstr_Inner_Position1
        '
        Me.optstr_Inner_Position1.AutoSize = True
        Me.optstr_Inner_Position1.Location = New System.Drawing.Point(188, 25)
        Me.optstr_Inner_Position1.Margin = New System.Windows.Forms.Padding(4)
        Me.optstr_Inner_Position1.Name = "optstr_Inner_Position1"
        Me.optstr_Inner_Position1.Size = New System.Drawing.Size(85, 19)
        Me.optstr_Inner_Position1.TabIndex = 0
        Me.optstr_Inner_Position1.TabStop = True
        Me.optstr_Inner_Position1.Text = "90度右回転"
        Me.optstr_Inner_Position1.UseVisualStyleBackColor = True
        '
        'optstr_Inner_Position0
        '
        Me.optstr_Inner_Position0.AutoSize = True
        Me.optstr_Inner_Position0.Location = New System.Drawing.Point(35, 25)
        Me.optstr_Inner_Position0.Margin = New System.Windows.Forms.Padding(4)
        Me.optstr_Inner_Position0.Name = "optstr_Inner_Position0"
        Me.optstr_Inner_Position0.Size = New System.Drawing.Size(87, 19)
        Me.optstr_Inner_Position0.TabIndex = 0
        Me.optstr_Inner_Position0.TabStop = True
        Me.optstr_Inner_Position0.Text = "回転させない"
        Me.optstr_Inner_Position0.UseVisualStyleBackColor = True
        '
        'optstr_Inner_Position7
        '
        Me.optstr_Inner_Position7.AutoSize = True
        Me.optstr_Inner_Position7.Location = New System.Drawing.Point(188, 108)
        Me.optstr_Inner_Position7.Margin = New System.Windows.Forms.Padding(4)
        Me.optstr_Inner_Position7.Name = "optstr_Inner_Position7"
        Me.optstr_Inner_Position7.Size = New System.Drawing.Size(121, 19)
        Me.optstr_Inner_Position7.TabIndex = 0
        Me.optstr_Inner_Position7.TabStop = True
        Me.optstr_Inner_Position7.Text = "90度左回転＋反転"
        Me.optstr_Inner_Position7.UseVisualStyleBackColor = True
        '
        'optstr_Inner_Position6
        '
        Me.optstr_Inner_Position6.AutoSize = True
        Me.optstr_Inner_Position6.Location = New System.Drawing.Point(35, 108)
        Me.optstr_Inner_Position6.Margin = New System.Windows.Forms.Padding(4)
        Me.optstr_Inner_Position6.Name = "optstr_Inner_Position6"
        Me.optstr_Inner_Position6.Size = New System.Drawing.Size(109, 19)
        Me.optstr_Inner_Position6.TabIndex = 0
        Me.optstr_Inner_Position6.TabStop = True
        Me.optstr_Inner_Position6.Text = "水平＆垂直反転"
        Me.optstr_Inner_Position6.UseVisualStyleBackColor = True
        '
        'optstr_Inner_Position5
        '
        Me.optstr_Inner_Position5.AutoSize = True
        Me.optstr_Inner_Position5.Location = New System.Drawing.Point(188, 80)
        Me.optstr_Inner_Position5.Margin = New System.Windows.Forms.Padding(4)
        Me.optstr_Inner_Position5.Name = "optstr_Inner_Position5"
        Me.optstr_Inner_Position5.Size = New System.Drawing.Size(121, 19)
        Me.optstr_Inner_Position5.TabIndex = 0
        Me.optstr_Inner_Position5.TabStop = True
        Me.optstr_Inner_Position5.Text = "90度右回転＋反転"
        Me.optstr_Inner_Position5.UseVisualStyleBackColor = True
        '
        'optstr_Inner_Position4
        '
        Me.optstr_Inner_Position4.AutoSize = True
        Me.optstr_Inner_Position4.Location = New System.Drawing.Point(35, 80)
        Me.optstr_Inner_Position4.Margin = New System.Windows.Forms.Padding(4)
        Me.optstr_Inner_Position4.Name = "optstr_Inner_Position4"
        Me.optstr_Inner_Position4.Size = New System.Drawing.Size(73, 19)
        Me.optstr_Inner_Position4.TabIndex = 0
        Me.optstr_Inner_Position4.TabStop = True
        Me.optstr_Inner_Position4.Text = "水平反転"
        Me.optstr_Inner_Position4.UseVisualStyleBackColor = True
        '
        'optstr_Inner_Position3
        '
        Me.optstr_Inner_Position3.AutoSize = True
        Me.optstr_Inner_Position3.Location = New System.Drawing.Point(188, 52)
        Me.optstr_Inner_Position3.Margin = New System.Windows.Forms.Padding(4)
        Me.optstr_Inner_Position3.Name = "optstr_Inner_Position3"
        Me.optstr_Inner_Position3.Size = New System.Drawing.Size(85, 19)
        Me.optstr_Inner_Position3.TabIndex = 0
        Me.optstr_Inner_Position3.TabStop = True
        Me.optstr_Inner_Position3.Text = "90度左回転"
        Me.optstr_Inner_Position3.UseVisualStyleBackColor = True
        '
        'optstr_Inner_Position2
        '
        Me.optstr_Inner_Position2.AutoSize = True
        Me.optstr_Inner_Position2.Location = New System.Drawing.Point(35, 52)
        Me.optstr_Inner_Position2.Margin = New System.Windows.Forms.Padding(4)
        Me.optstr_Inner_Position2.Name = "optstr_Inner_Position2"
        Me.optstr_Inner_Position2.Size = New System.Drawing.Size(73, 19)
        Me.optstr_Inner_Position2.TabIndex = 0
        Me.optstr_Inner_Position2.TabStop = True
        Me.optstr_Inner_Position2.Text = "垂直反転"
        Me.optstr_Inner_Position2.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Button9)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(456, 362)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "補助機能"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(23, 41)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(319, 12)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "※画像ファイル・フォルダを、この画面にＤ＆Ｄしても、処理できます。"
        '
        'btnFolder_search_Stop_Flg
        '
        Me.btnFolder_search_Stop_Flg.BackColor = System.Drawing.Color.LightGreen
        Me.btnFolder_search_Stop_Flg.Location = New System.Drawing.Point(402, 34)
        Me.btnFolder_search_Stop_Flg.Margin = New System.Windows.Forms.Padding(4)
        Me.btnFolder_search_Stop_Flg.Name = "btnFolder_search_Stop_Flg"
        Me.btnFolder_search_Stop_Flg.Size = New System.Drawing.Size(92, 31)
        Me.btnFolder_search_Stop_Flg.TabIndex = 12
        Me.btnFolder_search_Stop_Flg.Text = "検索中止"
        Me.btnFolder_search_Stop_Flg.UseVisualStyleBackColor = False
        Me.btnFolder_search_Stop_Flg.Visible = False
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(31, 21)
        Me.Button9.Margin = New System.Windows.Forms.Padding(4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(359, 77)
        Me.Button9.TabIndex = 28
        Me.Button9.Text = "画像を一括して" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "JPEGやPNG、GIF、BMP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "画像" &
                "ファイルをWebPファイルに" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "変換する" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 531)
        Me.Controls.Add(Me.btnFolder_search_Stop_Flg)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.numOutput_chohen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        CType(Me.numOutput_Percent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.numWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.numSaveFileNoName_Keta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.trkJpg_Quality_Flg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ファイルToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ファイル選択ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents フォルダ内の画像を選択ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 詳細リストから作成ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents 現在の設定を保存するToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 保存した設定を読み込むToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents 終了ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ヘルプToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReadmeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ご利用者様向けの説明書ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button8 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents optOutput_Resize_Flg2 As RadioButton
    Friend WithEvents optOutput_Resize_Flg3 As RadioButton
    Friend WithEvents optOutput_Resize_Flg1 As RadioButton
    Friend WithEvents optOutput_Resize_Flg0 As RadioButton
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents numOutput_Percent As NumericUpDown
    Friend WithEvents numHeight As NumericUpDown
    Friend WithEvents numWidth As NumericUpDown
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Button3 As Button
    Friend WithEvents txtSaveFileCName As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents chkMsgbox_Show_Flg As CheckBox
    Friend WithEvents chkOutput_Image_Format_Flg As CheckBox
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents Label13 As Label
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents Label23 As Label
    Friend WithEvents optOutput_Resize_Flg4 As RadioButton
    Friend WithEvents Button2 As Button
    Friend WithEvents txtOutput_Path As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents chkOutput_Path_Flg As CheckBox
    Friend WithEvents chkSaveFileCName_Flg As CheckBox
    Friend WithEvents chkSaveFileNoName_Flg As CheckBox
    Friend WithEvents numSaveFileNoName_Keta As NumericUpDown
    Friend WithEvents Label6 As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents chkSaveFileNewName_Flg As CheckBox
    Friend WithEvents txtSaveFileNewName As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents chkSaveFileNoName_Pos0 As RadioButton
    Friend WithEvents chkSaveFileNoName_Pos1 As RadioButton
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents chkSaveFileCName_Pos1 As RadioButton
    Friend WithEvents chkSaveFileCName_Pos0 As RadioButton
    Friend WithEvents optOutput_Image_Format3 As RadioButton
    Friend WithEvents optOutput_Image_Format2 As RadioButton
    Friend WithEvents optOutput_Image_Format1 As RadioButton
    Friend WithEvents optOutput_Image_Format0 As RadioButton
    Friend WithEvents trkJpg_Quality_Flg As NumericUpDown
    Friend WithEvents Label11 As Label
    Friend WithEvents chkOutput_Overwrite_Flg As CheckBox
    Friend WithEvents 一括設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents XGAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SVGAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VGAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents QVGAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WQVGAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PHDToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents chkNegative_Image_Flg As CheckBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents optstr_Inner_Position1 As RadioButton
    Friend WithEvents optstr_Inner_Position0 As RadioButton
    Friend WithEvents optstr_Inner_Position7 As RadioButton
    Friend WithEvents optstr_Inner_Position6 As RadioButton
    Friend WithEvents optstr_Inner_Position5 As RadioButton
    Friend WithEvents optstr_Inner_Position4 As RadioButton
    Friend WithEvents optstr_Inner_Position3 As RadioButton
    Friend WithEvents optstr_Inner_Position2 As RadioButton
    Friend WithEvents Button6 As Button
    Friend WithEvents chkSaveFileCName_Pos2 As RadioButton
    Friend WithEvents Button7 As Button
End Class

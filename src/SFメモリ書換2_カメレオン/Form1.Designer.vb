Namespace SFメモリ書換2_カメレオン
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ログクリアToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.オプションToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バックアップToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バックアップToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.復元ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.メニュー吸い出しToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SFメモリコピー品判定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SFメモリブートセクター情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.NPタイトルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ツクール読込書込ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.スーファミToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ST010011018セーブデータ読込書込ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SPC7110セーブデータ読込書込ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.デバッグToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバイス読込ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_デバイス読込_チップ1C00000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_デバイス読込_チップ2E00000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ブートセクター読込ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_ブートセクター読込_チップ1C00000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_ブートセクター読込_チップ2E00000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ブートセクター書込ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_ブートセクター書込_チップ1C00000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_ブートセクター書込_チップ2E00000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.チップ書込ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_チップ書込_チップ1C00000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_チップ書込_チップ2E00000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.セクタープロテクト解除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_セクタープロテクト解除_チップ1C00000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_セクタープロテクト解除_チップ2E00000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.デバッグ_INDEXバンク設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_リニアモード設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.デバッグ_メニューセクター保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_IO24002407読込 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_ROM情報読込 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_ROM読込 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_データ保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.デバッグ_配列内容 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.デバッグ_書込設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.カセット認識テストToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PIC32接続ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PIC32切断ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox_書き換え = New System.Windows.Forms.GroupBox()
        Me.Button_オールクリア = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button_クリア0 = New System.Windows.Forms.Button()
        Me.Button_クリア4 = New System.Windows.Forms.Button()
        Me.Button_プレビュー = New System.Windows.Forms.Button()
        Me.Button_クリア2 = New System.Windows.Forms.Button()
        Me.TextBox_index0 = New System.Windows.Forms.TextBox()
        Me.Button_クリア6 = New System.Windows.Forms.Button()
        Me.TextBox_index1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox_index2 = New System.Windows.Forms.TextBox()
        Me.Button_クリア1 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox_index3 = New System.Windows.Forms.TextBox()
        Me.Button_クリア5 = New System.Windows.Forms.Button()
        Me.TextBox_index4 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox_index5 = New System.Windows.Forms.TextBox()
        Me.Button_クリア3 = New System.Windows.Forms.Button()
        Me.TextBox_bitmap7 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox_index6 = New System.Windows.Forms.TextBox()
        Me.Button_クリア7 = New System.Windows.Forms.Button()
        Me.TextBox_bitmap6 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox_index7 = New System.Windows.Forms.TextBox()
        Me.Button_書換 = New System.Windows.Forms.Button()
        Me.TextBox_bitmap5 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_bitmap1 = New System.Windows.Forms.TextBox()
        Me.TextBox_bitmap4 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_bitmap2 = New System.Windows.Forms.TextBox()
        Me.TextBox_bitmap3 = New System.Windows.Forms.TextBox()
        Me.Label_TITLE0 = New System.Windows.Forms.Label()
        Me.Label_TITLE1 = New System.Windows.Forms.Label()
        Me.Label_TITLE2 = New System.Windows.Forms.Label()
        Me.Label_SRAMTOTAL = New System.Windows.Forms.Label()
        Me.Label_TITLE3 = New System.Windows.Forms.Label()
        Me.Label_ROMTOTAL = New System.Windows.Forms.Label()
        Me.Label_TITLE4 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label_TITLE5 = New System.Windows.Forms.Label()
        Me.Label_SRAMSIZE7 = New System.Windows.Forms.Label()
        Me.Label_TITLE6 = New System.Windows.Forms.Label()
        Me.Label_ROMSIZE7 = New System.Windows.Forms.Label()
        Me.Label_TITLE7 = New System.Windows.Forms.Label()
        Me.Label_SRAMSIZE6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label_ROMSIZE6 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label_SRAMSIZE5 = New System.Windows.Forms.Label()
        Me.Label_MODE0 = New System.Windows.Forms.Label()
        Me.Label_ROMSIZE5 = New System.Windows.Forms.Label()
        Me.Label_MODE1 = New System.Windows.Forms.Label()
        Me.Label_SRAMSIZE4 = New System.Windows.Forms.Label()
        Me.Label_MODE2 = New System.Windows.Forms.Label()
        Me.Label_ROMSIZE4 = New System.Windows.Forms.Label()
        Me.Label_MODE3 = New System.Windows.Forms.Label()
        Me.Label_SRAMSIZE3 = New System.Windows.Forms.Label()
        Me.Label_MODE4 = New System.Windows.Forms.Label()
        Me.Label_ROMSIZE3 = New System.Windows.Forms.Label()
        Me.Label_MODE5 = New System.Windows.Forms.Label()
        Me.Label_SRAMSIZE2 = New System.Windows.Forms.Label()
        Me.Label_MODE6 = New System.Windows.Forms.Label()
        Me.Label_ROMSIZE2 = New System.Windows.Forms.Label()
        Me.Label_MODE7 = New System.Windows.Forms.Label()
        Me.Label_SRAMSIZE1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label_ROMSIZE1 = New System.Windows.Forms.Label()
        Me.Label_ROMSIZE0 = New System.Windows.Forms.Label()
        Me.Label_SRAMSIZE0 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox_ROMSRAM = New System.Windows.Forms.GroupBox()
        Me.Button_カセット交換 = New System.Windows.Forms.Button()
        Me.ListView_SFM_MENU = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox_セーブデータ = New System.Windows.Forms.GroupBox()
        Me.CheckBox_ダンプ = New System.Windows.Forms.CheckBox()
        Me.Button_SRAM読込 = New System.Windows.Forms.Button()
        Me.Label_R_CRC = New System.Windows.Forms.Label()
        Me.CheckBox_保存 = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label_W_CRC = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Button_SRAM書込 = New System.Windows.Forms.Button()
        Me.Button_ROM情報取得 = New System.Windows.Forms.Button()
        Me.GroupBox_ROM吸い出し = New System.Windows.Forms.GroupBox()
        Me.RadioButton_SFC = New System.Windows.Forms.RadioButton()
        Me.RadioButton_SMC = New System.Windows.Forms.RadioButton()
        Me.Button_ROM吸出 = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox_書き換え.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox_ROMSRAM.SuspendLayout()
        Me.GroupBox_セーブデータ.SuspendLayout()
        Me.GroupBox_ROM吸い出し.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView1.Location = New System.Drawing.Point(12, 287)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(550, 211)
        Me.ListView1.TabIndex = 27
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ログ (クリア：右クリック)"
        Me.ColumnHeader1.Width = 800
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ログクリアToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(119, 26)
        '
        'ログクリアToolStripMenuItem1
        '
        Me.ログクリアToolStripMenuItem1.Name = "ログクリアToolStripMenuItem1"
        Me.ログクリアToolStripMenuItem1.Size = New System.Drawing.Size(118, 22)
        Me.ログクリアToolStripMenuItem1.Text = "ログクリア"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Yu Gothic UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.オプションToolStripMenuItem, Me.カセット認識テストToolStripMenuItem, Me.PIC32接続ToolStripMenuItem, Me.PIC32切断ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(574, 24)
        Me.MenuStrip1.TabIndex = 113
        Me.MenuStrip1.Text = "オプション"
        '
        'オプションToolStripMenuItem
        '
        Me.オプションToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バックアップToolStripMenuItem, Me.メニュー吸い出しToolStripMenuItem, Me.SFメモリコピー品判定ToolStripMenuItem, Me.SFメモリブートセクター情報ToolStripMenuItem, Me.ToolStripSeparator3, Me.NPタイトルToolStripMenuItem, Me.ToolStripSeparator9, Me.ツクール読込書込ToolStripMenuItem, Me.ToolStripSeparator2, Me.スーファミToolStripMenuItem, Me.ToolStripSeparator4, Me.ST010011018セーブデータ読込書込ToolStripMenuItem, Me.ToolStripSeparator5, Me.SPC7110セーブデータ読込書込ToolStripMenuItem, Me.ToolStripSeparator1, Me.デバッグToolStripMenuItem1})
        Me.オプションToolStripMenuItem.Enabled = False
        Me.オプションToolStripMenuItem.Font = New System.Drawing.Font("Yu Gothic UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.オプションToolStripMenuItem.Name = "オプションToolStripMenuItem"
        Me.オプションToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.オプションToolStripMenuItem.Text = "オプション"
        '
        'バックアップToolStripMenuItem
        '
        Me.バックアップToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バックアップToolStripMenuItem1, Me.復元ToolStripMenuItem})
        Me.バックアップToolStripMenuItem.Image = CType(resources.GetObject("バックアップToolStripMenuItem.Image"), System.Drawing.Image)
        Me.バックアップToolStripMenuItem.Name = "バックアップToolStripMenuItem"
        Me.バックアップToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.バックアップToolStripMenuItem.Text = "SFメモリ バックアップ / 復元"
        '
        'バックアップToolStripMenuItem1
        '
        Me.バックアップToolStripMenuItem1.Name = "バックアップToolStripMenuItem1"
        Me.バックアップToolStripMenuItem1.Size = New System.Drawing.Size(127, 22)
        Me.バックアップToolStripMenuItem1.Text = "バックアップ"
        '
        '復元ToolStripMenuItem
        '
        Me.復元ToolStripMenuItem.Name = "復元ToolStripMenuItem"
        Me.復元ToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.復元ToolStripMenuItem.Text = "復元"
        '
        'メニュー吸い出しToolStripMenuItem
        '
        Me.メニュー吸い出しToolStripMenuItem.Image = CType(resources.GetObject("メニュー吸い出しToolStripMenuItem.Image"), System.Drawing.Image)
        Me.メニュー吸い出しToolStripMenuItem.Name = "メニュー吸い出しToolStripMenuItem"
        Me.メニュー吸い出しToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.メニュー吸い出しToolStripMenuItem.Text = "SFメモリ マルチメニュー(MENU PROGRAM) 吸い出し"
        '
        'SFメモリコピー品判定ToolStripMenuItem
        '
        Me.SFメモリコピー品判定ToolStripMenuItem.Image = CType(resources.GetObject("SFメモリコピー品判定ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SFメモリコピー品判定ToolStripMenuItem.Name = "SFメモリコピー品判定ToolStripMenuItem"
        Me.SFメモリコピー品判定ToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.SFメモリコピー品判定ToolStripMenuItem.Text = "SFメモリ コピー品判定"
        '
        'SFメモリブートセクター情報ToolStripMenuItem
        '
        Me.SFメモリブートセクター情報ToolStripMenuItem.Image = CType(resources.GetObject("SFメモリブートセクター情報ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SFメモリブートセクター情報ToolStripMenuItem.Name = "SFメモリブートセクター情報ToolStripMenuItem"
        Me.SFメモリブートセクター情報ToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.SFメモリブートセクター情報ToolStripMenuItem.Text = "SFメモリ ブートセクター情報"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(319, 6)
        '
        'NPタイトルToolStripMenuItem
        '
        Me.NPタイトルToolStripMenuItem.Image = CType(resources.GetObject("NPタイトルToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NPタイトルToolStripMenuItem.Name = "NPタイトルToolStripMenuItem"
        Me.NPタイトルToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.NPタイトルToolStripMenuItem.Text = "NPタイトル"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(319, 6)
        '
        'ツクール読込書込ToolStripMenuItem
        '
        Me.ツクール読込書込ToolStripMenuItem.Image = CType(resources.GetObject("ツクール読込書込ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ツクール読込書込ToolStripMenuItem.Name = "ツクール読込書込ToolStripMenuItem"
        Me.ツクール読込書込ToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.ツクール読込書込ToolStripMenuItem.Text = "衛星放送対応カセット セーブデータ読書"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(319, 6)
        '
        'スーファミToolStripMenuItem
        '
        Me.スーファミToolStripMenuItem.Image = CType(resources.GetObject("スーファミToolStripMenuItem.Image"), System.Drawing.Image)
        Me.スーファミToolStripMenuItem.Name = "スーファミToolStripMenuItem"
        Me.スーファミToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.スーファミToolStripMenuItem.Text = "スーファミターボ セーブデータ読書"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(319, 6)
        '
        'ST010011018セーブデータ読込書込ToolStripMenuItem
        '
        Me.ST010011018セーブデータ読込書込ToolStripMenuItem.Image = CType(resources.GetObject("ST010011018セーブデータ読込書込ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ST010011018セーブデータ読込書込ToolStripMenuItem.Name = "ST010011018セーブデータ読込書込ToolStripMenuItem"
        Me.ST010011018セーブデータ読込書込ToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.ST010011018セーブデータ読込書込ToolStripMenuItem.Text = "ST010/011/018 セーブデータ読書"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(319, 6)
        '
        'SPC7110セーブデータ読込書込ToolStripMenuItem
        '
        Me.SPC7110セーブデータ読込書込ToolStripMenuItem.Image = CType(resources.GetObject("SPC7110セーブデータ読込書込ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SPC7110セーブデータ読込書込ToolStripMenuItem.Name = "SPC7110セーブデータ読込書込ToolStripMenuItem"
        Me.SPC7110セーブデータ読込書込ToolStripMenuItem.Size = New System.Drawing.Size(322, 22)
        Me.SPC7110セーブデータ読込書込ToolStripMenuItem.Text = "SPC7110 セーブデータ読書"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(319, 6)
        '
        'デバッグToolStripMenuItem1
        '
        Me.デバッグToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.デバイス読込ToolStripMenuItem, Me.ブートセクター読込ToolStripMenuItem1, Me.ブートセクター書込ToolStripMenuItem1, Me.チップ書込ToolStripMenuItem1, Me.セクタープロテクト解除ToolStripMenuItem, Me.ToolStripSeparator10, Me.デバッグ_INDEXバンク設定, Me.デバッグ_リニアモード設定, Me.ToolStripSeparator11, Me.デバッグ_メニューセクター保存, Me.デバッグ_IO24002407読込, Me.デバッグ_ROM情報読込, Me.デバッグ_ROM読込, Me.デバッグ_データ保存, Me.ToolStripSeparator12, Me.デバッグ_配列内容, Me.ToolStripSeparator13, Me.デバッグ_書込設定})
        Me.デバッグToolStripMenuItem1.Enabled = False
        Me.デバッグToolStripMenuItem1.Name = "デバッグToolStripMenuItem1"
        Me.デバッグToolStripMenuItem1.Size = New System.Drawing.Size(322, 22)
        Me.デバッグToolStripMenuItem1.Text = "デバッグ"
        '
        'デバイス読込ToolStripMenuItem
        '
        Me.デバイス読込ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.デバッグ_デバイス読込_チップ1C00000, Me.デバッグ_デバイス読込_チップ2E00000})
        Me.デバイス読込ToolStripMenuItem.Name = "デバイス読込ToolStripMenuItem"
        Me.デバイス読込ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.デバイス読込ToolStripMenuItem.Text = "デバイス読込"
        '
        'デバッグ_デバイス読込_チップ1C00000
        '
        Me.デバッグ_デバイス読込_チップ1C00000.Name = "デバッグ_デバイス読込_チップ1C00000"
        Me.デバッグ_デバイス読込_チップ1C00000.Size = New System.Drawing.Size(157, 22)
        Me.デバッグ_デバイス読込_チップ1C00000.Text = "チップ1($C00000)"
        '
        'デバッグ_デバイス読込_チップ2E00000
        '
        Me.デバッグ_デバイス読込_チップ2E00000.Name = "デバッグ_デバイス読込_チップ2E00000"
        Me.デバッグ_デバイス読込_チップ2E00000.Size = New System.Drawing.Size(157, 22)
        Me.デバッグ_デバイス読込_チップ2E00000.Text = "チップ2($E00000)"
        '
        'ブートセクター読込ToolStripMenuItem1
        '
        Me.ブートセクター読込ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.デバッグ_ブートセクター読込_チップ1C00000, Me.デバッグ_ブートセクター読込_チップ2E00000})
        Me.ブートセクター読込ToolStripMenuItem1.Name = "ブートセクター読込ToolStripMenuItem1"
        Me.ブートセクター読込ToolStripMenuItem1.Size = New System.Drawing.Size(178, 22)
        Me.ブートセクター読込ToolStripMenuItem1.Text = "ブートセクター読込"
        '
        'デバッグ_ブートセクター読込_チップ1C00000
        '
        Me.デバッグ_ブートセクター読込_チップ1C00000.Name = "デバッグ_ブートセクター読込_チップ1C00000"
        Me.デバッグ_ブートセクター読込_チップ1C00000.Size = New System.Drawing.Size(157, 22)
        Me.デバッグ_ブートセクター読込_チップ1C00000.Text = "チップ1($C00000)"
        '
        'デバッグ_ブートセクター読込_チップ2E00000
        '
        Me.デバッグ_ブートセクター読込_チップ2E00000.Name = "デバッグ_ブートセクター読込_チップ2E00000"
        Me.デバッグ_ブートセクター読込_チップ2E00000.Size = New System.Drawing.Size(157, 22)
        Me.デバッグ_ブートセクター読込_チップ2E00000.Text = "チップ2($E00000)"
        '
        'ブートセクター書込ToolStripMenuItem1
        '
        Me.ブートセクター書込ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.デバッグ_ブートセクター書込_チップ1C00000, Me.デバッグ_ブートセクター書込_チップ2E00000})
        Me.ブートセクター書込ToolStripMenuItem1.Name = "ブートセクター書込ToolStripMenuItem1"
        Me.ブートセクター書込ToolStripMenuItem1.Size = New System.Drawing.Size(178, 22)
        Me.ブートセクター書込ToolStripMenuItem1.Text = "ブートセクター書込"
        '
        'デバッグ_ブートセクター書込_チップ1C00000
        '
        Me.デバッグ_ブートセクター書込_チップ1C00000.Name = "デバッグ_ブートセクター書込_チップ1C00000"
        Me.デバッグ_ブートセクター書込_チップ1C00000.Size = New System.Drawing.Size(157, 22)
        Me.デバッグ_ブートセクター書込_チップ1C00000.Text = "チップ1($C00000)"
        '
        'デバッグ_ブートセクター書込_チップ2E00000
        '
        Me.デバッグ_ブートセクター書込_チップ2E00000.Name = "デバッグ_ブートセクター書込_チップ2E00000"
        Me.デバッグ_ブートセクター書込_チップ2E00000.Size = New System.Drawing.Size(157, 22)
        Me.デバッグ_ブートセクター書込_チップ2E00000.Text = "チップ2($E00000)"
        '
        'チップ書込ToolStripMenuItem1
        '
        Me.チップ書込ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.デバッグ_チップ書込_チップ1C00000, Me.デバッグ_チップ書込_チップ2E00000})
        Me.チップ書込ToolStripMenuItem1.Name = "チップ書込ToolStripMenuItem1"
        Me.チップ書込ToolStripMenuItem1.Size = New System.Drawing.Size(178, 22)
        Me.チップ書込ToolStripMenuItem1.Text = "チップ書込"
        '
        'デバッグ_チップ書込_チップ1C00000
        '
        Me.デバッグ_チップ書込_チップ1C00000.Name = "デバッグ_チップ書込_チップ1C00000"
        Me.デバッグ_チップ書込_チップ1C00000.Size = New System.Drawing.Size(157, 22)
        Me.デバッグ_チップ書込_チップ1C00000.Text = "チップ1($C00000)"
        '
        'デバッグ_チップ書込_チップ2E00000
        '
        Me.デバッグ_チップ書込_チップ2E00000.Name = "デバッグ_チップ書込_チップ2E00000"
        Me.デバッグ_チップ書込_チップ2E00000.Size = New System.Drawing.Size(157, 22)
        Me.デバッグ_チップ書込_チップ2E00000.Text = "チップ2($E00000)"
        '
        'セクタープロテクト解除ToolStripMenuItem
        '
        Me.セクタープロテクト解除ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.デバッグ_セクタープロテクト解除_チップ1C00000, Me.デバッグ_セクタープロテクト解除_チップ2E00000})
        Me.セクタープロテクト解除ToolStripMenuItem.Name = "セクタープロテクト解除ToolStripMenuItem"
        Me.セクタープロテクト解除ToolStripMenuItem.Size = New System.Drawing.Size(178, 22)
        Me.セクタープロテクト解除ToolStripMenuItem.Text = "セクタープロテクト解除"
        '
        'デバッグ_セクタープロテクト解除_チップ1C00000
        '
        Me.デバッグ_セクタープロテクト解除_チップ1C00000.Name = "デバッグ_セクタープロテクト解除_チップ1C00000"
        Me.デバッグ_セクタープロテクト解除_チップ1C00000.Size = New System.Drawing.Size(157, 22)
        Me.デバッグ_セクタープロテクト解除_チップ1C00000.Text = "チップ1($C00000)"
        '
        'デバッグ_セクタープロテクト解除_チップ2E00000
        '
        Me.デバッグ_セクタープロテクト解除_チップ2E00000.Name = "デバッグ_セクタープロテクト解除_チップ2E00000"
        Me.デバッグ_セクタープロテクト解除_チップ2E00000.Size = New System.Drawing.Size(157, 22)
        Me.デバッグ_セクタープロテクト解除_チップ2E00000.Text = "チップ2($E00000)"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(175, 6)
        '
        'デバッグ_INDEXバンク設定
        '
        Me.デバッグ_INDEXバンク設定.Name = "デバッグ_INDEXバンク設定"
        Me.デバッグ_INDEXバンク設定.Size = New System.Drawing.Size(178, 22)
        Me.デバッグ_INDEXバンク設定.Text = "INDEX バンク設定"
        '
        'デバッグ_リニアモード設定
        '
        Me.デバッグ_リニアモード設定.Name = "デバッグ_リニアモード設定"
        Me.デバッグ_リニアモード設定.Size = New System.Drawing.Size(178, 22)
        Me.デバッグ_リニアモード設定.Text = "リニアモード設定"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(175, 6)
        '
        'デバッグ_メニューセクター保存
        '
        Me.デバッグ_メニューセクター保存.Name = "デバッグ_メニューセクター保存"
        Me.デバッグ_メニューセクター保存.Size = New System.Drawing.Size(178, 22)
        Me.デバッグ_メニューセクター保存.Text = "メニュー/セクター保存"
        '
        'デバッグ_IO24002407読込
        '
        Me.デバッグ_IO24002407読込.Name = "デバッグ_IO24002407読込"
        Me.デバッグ_IO24002407読込.Size = New System.Drawing.Size(178, 22)
        Me.デバッグ_IO24002407読込.Text = "I/O 2400-2407 読込"
        '
        'デバッグ_ROM情報読込
        '
        Me.デバッグ_ROM情報読込.Name = "デバッグ_ROM情報読込"
        Me.デバッグ_ROM情報読込.Size = New System.Drawing.Size(178, 22)
        Me.デバッグ_ROM情報読込.Text = "ROM情報読込"
        '
        'デバッグ_ROM読込
        '
        Me.デバッグ_ROM読込.Name = "デバッグ_ROM読込"
        Me.デバッグ_ROM読込.Size = New System.Drawing.Size(178, 22)
        Me.デバッグ_ROM読込.Text = "ROM読込"
        '
        'デバッグ_データ保存
        '
        Me.デバッグ_データ保存.Name = "デバッグ_データ保存"
        Me.デバッグ_データ保存.Size = New System.Drawing.Size(178, 22)
        Me.デバッグ_データ保存.Text = "データ保存"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(175, 6)
        '
        'デバッグ_配列内容
        '
        Me.デバッグ_配列内容.Name = "デバッグ_配列内容"
        Me.デバッグ_配列内容.Size = New System.Drawing.Size(178, 22)
        Me.デバッグ_配列内容.Text = "配列内容"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(175, 6)
        '
        'デバッグ_書込設定
        '
        Me.デバッグ_書込設定.Name = "デバッグ_書込設定"
        Me.デバッグ_書込設定.Size = New System.Drawing.Size(178, 22)
        Me.デバッグ_書込設定.Text = "書込設定"
        '
        'カセット認識テストToolStripMenuItem
        '
        Me.カセット認識テストToolStripMenuItem.Enabled = False
        Me.カセット認識テストToolStripMenuItem.Name = "カセット認識テストToolStripMenuItem"
        Me.カセット認識テストToolStripMenuItem.Size = New System.Drawing.Size(104, 20)
        Me.カセット認識テストToolStripMenuItem.Text = "カセット認識テスト"
        '
        'PIC32接続ToolStripMenuItem
        '
        Me.PIC32接続ToolStripMenuItem.Name = "PIC32接続ToolStripMenuItem"
        Me.PIC32接続ToolStripMenuItem.Size = New System.Drawing.Size(108, 20)
        Me.PIC32接続ToolStripMenuItem.Text = "カメレオンUSB接続"
        '
        'PIC32切断ToolStripMenuItem
        '
        Me.PIC32切断ToolStripMenuItem.Enabled = False
        Me.PIC32切断ToolStripMenuItem.Name = "PIC32切断ToolStripMenuItem"
        Me.PIC32切断ToolStripMenuItem.Size = New System.Drawing.Size(108, 20)
        Me.PIC32切断ToolStripMenuItem.Text = "カメレオンUSB切断"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 504)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(550, 10)
        Me.ProgressBar1.TabIndex = 114
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 30)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(554, 255)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox_書き換え)
        Me.TabPage1.Controls.Add(Me.Label_TITLE0)
        Me.TabPage1.Controls.Add(Me.Label_TITLE1)
        Me.TabPage1.Controls.Add(Me.Label_TITLE2)
        Me.TabPage1.Controls.Add(Me.Label_SRAMTOTAL)
        Me.TabPage1.Controls.Add(Me.Label_TITLE3)
        Me.TabPage1.Controls.Add(Me.Label_ROMTOTAL)
        Me.TabPage1.Controls.Add(Me.Label_TITLE4)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label_TITLE5)
        Me.TabPage1.Controls.Add(Me.Label_SRAMSIZE7)
        Me.TabPage1.Controls.Add(Me.Label_TITLE6)
        Me.TabPage1.Controls.Add(Me.Label_ROMSIZE7)
        Me.TabPage1.Controls.Add(Me.Label_TITLE7)
        Me.TabPage1.Controls.Add(Me.Label_SRAMSIZE6)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label_ROMSIZE6)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label_SRAMSIZE5)
        Me.TabPage1.Controls.Add(Me.Label_MODE0)
        Me.TabPage1.Controls.Add(Me.Label_ROMSIZE5)
        Me.TabPage1.Controls.Add(Me.Label_MODE1)
        Me.TabPage1.Controls.Add(Me.Label_SRAMSIZE4)
        Me.TabPage1.Controls.Add(Me.Label_MODE2)
        Me.TabPage1.Controls.Add(Me.Label_ROMSIZE4)
        Me.TabPage1.Controls.Add(Me.Label_MODE3)
        Me.TabPage1.Controls.Add(Me.Label_SRAMSIZE3)
        Me.TabPage1.Controls.Add(Me.Label_MODE4)
        Me.TabPage1.Controls.Add(Me.Label_ROMSIZE3)
        Me.TabPage1.Controls.Add(Me.Label_MODE5)
        Me.TabPage1.Controls.Add(Me.Label_SRAMSIZE2)
        Me.TabPage1.Controls.Add(Me.Label_MODE6)
        Me.TabPage1.Controls.Add(Me.Label_ROMSIZE2)
        Me.TabPage1.Controls.Add(Me.Label_MODE7)
        Me.TabPage1.Controls.Add(Me.Label_SRAMSIZE1)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label_ROMSIZE1)
        Me.TabPage1.Controls.Add(Me.Label_ROMSIZE0)
        Me.TabPage1.Controls.Add(Me.Label_SRAMSIZE0)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(546, 229)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "書き換え"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox_書き換え
        '
        Me.GroupBox_書き換え.Controls.Add(Me.Button_オールクリア)
        Me.GroupBox_書き換え.Controls.Add(Me.Label9)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_クリア0)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_クリア4)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_プレビュー)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_クリア2)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_index0)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_クリア6)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_index1)
        Me.GroupBox_書き換え.Controls.Add(Me.Label8)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_index2)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_クリア1)
        Me.GroupBox_書き換え.Controls.Add(Me.Label14)
        Me.GroupBox_書き換え.Controls.Add(Me.Label7)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_index3)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_クリア5)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_index4)
        Me.GroupBox_書き換え.Controls.Add(Me.Label6)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_index5)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_クリア3)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_bitmap7)
        Me.GroupBox_書き換え.Controls.Add(Me.Label5)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_index6)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_クリア7)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_bitmap6)
        Me.GroupBox_書き換え.Controls.Add(Me.Label4)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_index7)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_書換)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_bitmap5)
        Me.GroupBox_書き換え.Controls.Add(Me.Label3)
        Me.GroupBox_書き換え.Controls.Add(Me.Label1)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_bitmap1)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_bitmap4)
        Me.GroupBox_書き換え.Controls.Add(Me.Label2)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_bitmap2)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_bitmap3)
        Me.GroupBox_書き換え.Enabled = False
        Me.GroupBox_書き換え.Location = New System.Drawing.Point(6, 1)
        Me.GroupBox_書き換え.Name = "GroupBox_書き換え"
        Me.GroupBox_書き換え.Size = New System.Drawing.Size(534, 222)
        Me.GroupBox_書き換え.TabIndex = 115
        Me.GroupBox_書き換え.TabStop = False
        '
        'Button_オールクリア
        '
        Me.Button_オールクリア.Location = New System.Drawing.Point(479, 193)
        Me.Button_オールクリア.Name = "Button_オールクリア"
        Me.Button_オールクリア.Size = New System.Drawing.Size(50, 23)
        Me.Button_オールクリア.TabIndex = 114
        Me.Button_オールクリア.Text = "AC"
        Me.Button_オールクリア.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(107, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 12)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "SMC/SFCファイル"
        '
        'Button_クリア0
        '
        Me.Button_クリア0.Enabled = False
        Me.Button_クリア0.Location = New System.Drawing.Point(479, 28)
        Me.Button_クリア0.Name = "Button_クリア0"
        Me.Button_クリア0.Size = New System.Drawing.Size(50, 18)
        Me.Button_クリア0.TabIndex = 3
        Me.Button_クリア0.Text = "←CLR"
        Me.Button_クリア0.UseVisualStyleBackColor = True
        '
        'Button_クリア4
        '
        Me.Button_クリア4.Enabled = False
        Me.Button_クリア4.Location = New System.Drawing.Point(479, 109)
        Me.Button_クリア4.Name = "Button_クリア4"
        Me.Button_クリア4.Size = New System.Drawing.Size(50, 18)
        Me.Button_クリア4.TabIndex = 15
        Me.Button_クリア4.Text = "←CLR"
        Me.Button_クリア4.UseVisualStyleBackColor = True
        '
        'Button_プレビュー
        '
        Me.Button_プレビュー.Location = New System.Drawing.Point(267, 193)
        Me.Button_プレビュー.Name = "Button_プレビュー"
        Me.Button_プレビュー.Size = New System.Drawing.Size(208, 23)
        Me.Button_プレビュー.TabIndex = 26
        Me.Button_プレビュー.Text = "ゲームリスト プレビュー"
        Me.Button_プレビュー.UseVisualStyleBackColor = True
        '
        'Button_クリア2
        '
        Me.Button_クリア2.Enabled = False
        Me.Button_クリア2.Location = New System.Drawing.Point(479, 69)
        Me.Button_クリア2.Name = "Button_クリア2"
        Me.Button_クリア2.Size = New System.Drawing.Size(50, 18)
        Me.Button_クリア2.TabIndex = 9
        Me.Button_クリア2.Text = "←CLR"
        Me.Button_クリア2.UseVisualStyleBackColor = True
        '
        'TextBox_index0
        '
        Me.TextBox_index0.AllowDrop = True
        Me.TextBox_index0.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_index0.Location = New System.Drawing.Point(53, 28)
        Me.TextBox_index0.Name = "TextBox_index0"
        Me.TextBox_index0.ReadOnly = True
        Me.TextBox_index0.Size = New System.Drawing.Size(208, 19)
        Me.TextBox_index0.TabIndex = 2
        '
        'Button_クリア6
        '
        Me.Button_クリア6.Enabled = False
        Me.Button_クリア6.Location = New System.Drawing.Point(479, 149)
        Me.Button_クリア6.Name = "Button_クリア6"
        Me.Button_クリア6.Size = New System.Drawing.Size(50, 18)
        Me.Button_クリア6.TabIndex = 21
        Me.Button_クリア6.Text = "←CLR"
        Me.Button_クリア6.UseVisualStyleBackColor = True
        '
        'TextBox_index1
        '
        Me.TextBox_index1.AllowDrop = True
        Me.TextBox_index1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_index1.Enabled = False
        Me.TextBox_index1.Location = New System.Drawing.Point(53, 48)
        Me.TextBox_index1.Name = "TextBox_index1"
        Me.TextBox_index1.ReadOnly = True
        Me.TextBox_index1.Size = New System.Drawing.Size(208, 19)
        Me.TextBox_index1.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(42, 171)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        Me.Label8.TabIndex = 42
        Me.Label8.Text = "7"
        '
        'TextBox_index2
        '
        Me.TextBox_index2.AllowDrop = True
        Me.TextBox_index2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_index2.Enabled = False
        Me.TextBox_index2.Location = New System.Drawing.Point(53, 68)
        Me.TextBox_index2.Name = "TextBox_index2"
        Me.TextBox_index2.ReadOnly = True
        Me.TextBox_index2.Size = New System.Drawing.Size(208, 19)
        Me.TextBox_index2.TabIndex = 7
        '
        'Button_クリア1
        '
        Me.Button_クリア1.Enabled = False
        Me.Button_クリア1.Location = New System.Drawing.Point(479, 49)
        Me.Button_クリア1.Name = "Button_クリア1"
        Me.Button_クリア1.Size = New System.Drawing.Size(50, 18)
        Me.Button_クリア1.TabIndex = 6
        Me.Button_クリア1.Text = "←CLR"
        Me.Button_クリア1.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(287, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(173, 12)
        Me.Label14.TabIndex = 113
        Me.Label14.Text = "ゲームリスト タイトル名(16文字まで)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(42, 151)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "6"
        '
        'TextBox_index3
        '
        Me.TextBox_index3.AllowDrop = True
        Me.TextBox_index3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_index3.Enabled = False
        Me.TextBox_index3.Location = New System.Drawing.Point(53, 88)
        Me.TextBox_index3.Name = "TextBox_index3"
        Me.TextBox_index3.ReadOnly = True
        Me.TextBox_index3.Size = New System.Drawing.Size(208, 19)
        Me.TextBox_index3.TabIndex = 10
        '
        'Button_クリア5
        '
        Me.Button_クリア5.Enabled = False
        Me.Button_クリア5.Location = New System.Drawing.Point(479, 129)
        Me.Button_クリア5.Name = "Button_クリア5"
        Me.Button_クリア5.Size = New System.Drawing.Size(50, 18)
        Me.Button_クリア5.TabIndex = 18
        Me.Button_クリア5.Text = "←CLR"
        Me.Button_クリア5.UseVisualStyleBackColor = True
        '
        'TextBox_index4
        '
        Me.TextBox_index4.AllowDrop = True
        Me.TextBox_index4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_index4.Enabled = False
        Me.TextBox_index4.Location = New System.Drawing.Point(53, 108)
        Me.TextBox_index4.Name = "TextBox_index4"
        Me.TextBox_index4.ReadOnly = True
        Me.TextBox_index4.Size = New System.Drawing.Size(208, 19)
        Me.TextBox_index4.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(42, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "5"
        '
        'TextBox_index5
        '
        Me.TextBox_index5.AllowDrop = True
        Me.TextBox_index5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_index5.Enabled = False
        Me.TextBox_index5.Location = New System.Drawing.Point(53, 128)
        Me.TextBox_index5.Name = "TextBox_index5"
        Me.TextBox_index5.ReadOnly = True
        Me.TextBox_index5.Size = New System.Drawing.Size(208, 19)
        Me.TextBox_index5.TabIndex = 16
        '
        'Button_クリア3
        '
        Me.Button_クリア3.Enabled = False
        Me.Button_クリア3.Location = New System.Drawing.Point(479, 89)
        Me.Button_クリア3.Name = "Button_クリア3"
        Me.Button_クリア3.Size = New System.Drawing.Size(50, 18)
        Me.Button_クリア3.TabIndex = 12
        Me.Button_クリア3.Text = "←CLR"
        Me.Button_クリア3.UseVisualStyleBackColor = True
        '
        'TextBox_bitmap7
        '
        Me.TextBox_bitmap7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_bitmap7.Enabled = False
        Me.TextBox_bitmap7.Location = New System.Drawing.Point(267, 168)
        Me.TextBox_bitmap7.MaxLength = 16
        Me.TextBox_bitmap7.Name = "TextBox_bitmap7"
        Me.TextBox_bitmap7.Size = New System.Drawing.Size(208, 19)
        Me.TextBox_bitmap7.TabIndex = 23
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(42, 111)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "4"
        '
        'TextBox_index6
        '
        Me.TextBox_index6.AllowDrop = True
        Me.TextBox_index6.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_index6.Enabled = False
        Me.TextBox_index6.Location = New System.Drawing.Point(53, 148)
        Me.TextBox_index6.Name = "TextBox_index6"
        Me.TextBox_index6.ReadOnly = True
        Me.TextBox_index6.Size = New System.Drawing.Size(208, 19)
        Me.TextBox_index6.TabIndex = 19
        '
        'Button_クリア7
        '
        Me.Button_クリア7.Enabled = False
        Me.Button_クリア7.Location = New System.Drawing.Point(479, 169)
        Me.Button_クリア7.Name = "Button_クリア7"
        Me.Button_クリア7.Size = New System.Drawing.Size(50, 18)
        Me.Button_クリア7.TabIndex = 24
        Me.Button_クリア7.Text = "←CLR"
        Me.Button_クリア7.UseVisualStyleBackColor = True
        '
        'TextBox_bitmap6
        '
        Me.TextBox_bitmap6.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_bitmap6.Enabled = False
        Me.TextBox_bitmap6.Location = New System.Drawing.Point(267, 148)
        Me.TextBox_bitmap6.MaxLength = 16
        Me.TextBox_bitmap6.Name = "TextBox_bitmap6"
        Me.TextBox_bitmap6.Size = New System.Drawing.Size(208, 19)
        Me.TextBox_bitmap6.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(42, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 12)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "3"
        '
        'TextBox_index7
        '
        Me.TextBox_index7.AllowDrop = True
        Me.TextBox_index7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_index7.Enabled = False
        Me.TextBox_index7.Location = New System.Drawing.Point(53, 168)
        Me.TextBox_index7.Name = "TextBox_index7"
        Me.TextBox_index7.ReadOnly = True
        Me.TextBox_index7.Size = New System.Drawing.Size(208, 19)
        Me.TextBox_index7.TabIndex = 22
        '
        'Button_書換
        '
        Me.Button_書換.Location = New System.Drawing.Point(53, 193)
        Me.Button_書換.Name = "Button_書換"
        Me.Button_書換.Size = New System.Drawing.Size(208, 23)
        Me.Button_書換.TabIndex = 25
        Me.Button_書換.Text = "SFメモリ書き換え"
        Me.Button_書換.UseVisualStyleBackColor = True
        '
        'TextBox_bitmap5
        '
        Me.TextBox_bitmap5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_bitmap5.Enabled = False
        Me.TextBox_bitmap5.Location = New System.Drawing.Point(267, 128)
        Me.TextBox_bitmap5.MaxLength = 16
        Me.TextBox_bitmap5.Name = "TextBox_bitmap5"
        Me.TextBox_bitmap5.Size = New System.Drawing.Size(208, 19)
        Me.TextBox_bitmap5.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(42, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 12)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "2"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 12)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "MENU/0"
        '
        'TextBox_bitmap1
        '
        Me.TextBox_bitmap1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_bitmap1.Enabled = False
        Me.TextBox_bitmap1.Location = New System.Drawing.Point(267, 48)
        Me.TextBox_bitmap1.MaxLength = 16
        Me.TextBox_bitmap1.Name = "TextBox_bitmap1"
        Me.TextBox_bitmap1.Size = New System.Drawing.Size(208, 19)
        Me.TextBox_bitmap1.TabIndex = 5
        '
        'TextBox_bitmap4
        '
        Me.TextBox_bitmap4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_bitmap4.Enabled = False
        Me.TextBox_bitmap4.Location = New System.Drawing.Point(267, 108)
        Me.TextBox_bitmap4.MaxLength = 16
        Me.TextBox_bitmap4.Name = "TextBox_bitmap4"
        Me.TextBox_bitmap4.Size = New System.Drawing.Size(208, 19)
        Me.TextBox_bitmap4.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(42, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 12)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "1"
        '
        'TextBox_bitmap2
        '
        Me.TextBox_bitmap2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_bitmap2.Enabled = False
        Me.TextBox_bitmap2.Location = New System.Drawing.Point(267, 68)
        Me.TextBox_bitmap2.MaxLength = 16
        Me.TextBox_bitmap2.Name = "TextBox_bitmap2"
        Me.TextBox_bitmap2.Size = New System.Drawing.Size(208, 19)
        Me.TextBox_bitmap2.TabIndex = 8
        '
        'TextBox_bitmap3
        '
        Me.TextBox_bitmap3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_bitmap3.Enabled = False
        Me.TextBox_bitmap3.Location = New System.Drawing.Point(267, 88)
        Me.TextBox_bitmap3.MaxLength = 16
        Me.TextBox_bitmap3.Name = "TextBox_bitmap3"
        Me.TextBox_bitmap3.Size = New System.Drawing.Size(208, 19)
        Me.TextBox_bitmap3.TabIndex = 11
        '
        'Label_TITLE0
        '
        Me.Label_TITLE0.AutoSize = True
        Me.Label_TITLE0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TITLE0.Location = New System.Drawing.Point(546, 32)
        Me.Label_TITLE0.Name = "Label_TITLE0"
        Me.Label_TITLE0.Size = New System.Drawing.Size(131, 12)
        Me.Label_TITLE0.TabIndex = 56
        Me.Label_TITLE0.Text = "---------------------"
        '
        'Label_TITLE1
        '
        Me.Label_TITLE1.AutoSize = True
        Me.Label_TITLE1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TITLE1.Location = New System.Drawing.Point(546, 52)
        Me.Label_TITLE1.Name = "Label_TITLE1"
        Me.Label_TITLE1.Size = New System.Drawing.Size(131, 12)
        Me.Label_TITLE1.TabIndex = 58
        Me.Label_TITLE1.Text = "---------------------"
        '
        'Label_TITLE2
        '
        Me.Label_TITLE2.AutoSize = True
        Me.Label_TITLE2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TITLE2.Location = New System.Drawing.Point(546, 72)
        Me.Label_TITLE2.Name = "Label_TITLE2"
        Me.Label_TITLE2.Size = New System.Drawing.Size(131, 12)
        Me.Label_TITLE2.TabIndex = 54
        Me.Label_TITLE2.Text = "---------------------"
        '
        'Label_SRAMTOTAL
        '
        Me.Label_SRAMTOTAL.AutoSize = True
        Me.Label_SRAMTOTAL.Location = New System.Drawing.Point(795, 199)
        Me.Label_SRAMTOTAL.Name = "Label_SRAMTOTAL"
        Me.Label_SRAMTOTAL.Size = New System.Drawing.Size(29, 12)
        Me.Label_SRAMTOTAL.TabIndex = 88
        Me.Label_SRAMTOTAL.Text = "-/16"
        '
        'Label_TITLE3
        '
        Me.Label_TITLE3.AutoSize = True
        Me.Label_TITLE3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TITLE3.Location = New System.Drawing.Point(546, 92)
        Me.Label_TITLE3.Name = "Label_TITLE3"
        Me.Label_TITLE3.Size = New System.Drawing.Size(131, 12)
        Me.Label_TITLE3.TabIndex = 55
        Me.Label_TITLE3.Text = "---------------------"
        '
        'Label_ROMTOTAL
        '
        Me.Label_ROMTOTAL.AutoSize = True
        Me.Label_ROMTOTAL.Location = New System.Drawing.Point(730, 199)
        Me.Label_ROMTOTAL.Name = "Label_ROMTOTAL"
        Me.Label_ROMTOTAL.Size = New System.Drawing.Size(23, 12)
        Me.Label_ROMTOTAL.TabIndex = 87
        Me.Label_ROMTOTAL.Text = "-/8"
        '
        'Label_TITLE4
        '
        Me.Label_TITLE4.AutoSize = True
        Me.Label_TITLE4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TITLE4.Location = New System.Drawing.Point(546, 112)
        Me.Label_TITLE4.Name = "Label_TITLE4"
        Me.Label_TITLE4.Size = New System.Drawing.Size(131, 12)
        Me.Label_TITLE4.TabIndex = 57
        Me.Label_TITLE4.Text = "---------------------"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(795, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 12)
        Me.Label13.TabIndex = 73
        Me.Label13.Text = "Bブロック"
        '
        'Label_TITLE5
        '
        Me.Label_TITLE5.AutoSize = True
        Me.Label_TITLE5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TITLE5.Location = New System.Drawing.Point(546, 132)
        Me.Label_TITLE5.Name = "Label_TITLE5"
        Me.Label_TITLE5.Size = New System.Drawing.Size(131, 12)
        Me.Label_TITLE5.TabIndex = 53
        Me.Label_TITLE5.Text = "---------------------"
        '
        'Label_SRAMSIZE7
        '
        Me.Label_SRAMSIZE7.AutoSize = True
        Me.Label_SRAMSIZE7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_SRAMSIZE7.Location = New System.Drawing.Point(795, 172)
        Me.Label_SRAMSIZE7.Name = "Label_SRAMSIZE7"
        Me.Label_SRAMSIZE7.Size = New System.Drawing.Size(11, 12)
        Me.Label_SRAMSIZE7.TabIndex = 74
        Me.Label_SRAMSIZE7.Text = "-"
        '
        'Label_TITLE6
        '
        Me.Label_TITLE6.AutoSize = True
        Me.Label_TITLE6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TITLE6.Location = New System.Drawing.Point(546, 152)
        Me.Label_TITLE6.Name = "Label_TITLE6"
        Me.Label_TITLE6.Size = New System.Drawing.Size(131, 12)
        Me.Label_TITLE6.TabIndex = 52
        Me.Label_TITLE6.Text = "---------------------"
        '
        'Label_ROMSIZE7
        '
        Me.Label_ROMSIZE7.AutoSize = True
        Me.Label_ROMSIZE7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_ROMSIZE7.Location = New System.Drawing.Point(730, 172)
        Me.Label_ROMSIZE7.Name = "Label_ROMSIZE7"
        Me.Label_ROMSIZE7.Size = New System.Drawing.Size(11, 12)
        Me.Label_ROMSIZE7.TabIndex = 75
        Me.Label_ROMSIZE7.Text = "-"
        '
        'Label_TITLE7
        '
        Me.Label_TITLE7.AutoSize = True
        Me.Label_TITLE7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TITLE7.Location = New System.Drawing.Point(546, 172)
        Me.Label_TITLE7.Name = "Label_TITLE7"
        Me.Label_TITLE7.Size = New System.Drawing.Size(131, 12)
        Me.Label_TITLE7.TabIndex = 51
        Me.Label_TITLE7.Text = "---------------------"
        '
        'Label_SRAMSIZE6
        '
        Me.Label_SRAMSIZE6.AutoSize = True
        Me.Label_SRAMSIZE6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_SRAMSIZE6.Location = New System.Drawing.Point(795, 152)
        Me.Label_SRAMSIZE6.Name = "Label_SRAMSIZE6"
        Me.Label_SRAMSIZE6.Size = New System.Drawing.Size(11, 12)
        Me.Label_SRAMSIZE6.TabIndex = 76
        Me.Label_SRAMSIZE6.Text = "-"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(546, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 12)
        Me.Label10.TabIndex = 59
        Me.Label10.Text = "ROMタイトル"
        '
        'Label_ROMSIZE6
        '
        Me.Label_ROMSIZE6.AutoSize = True
        Me.Label_ROMSIZE6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_ROMSIZE6.Location = New System.Drawing.Point(730, 152)
        Me.Label_ROMSIZE6.Name = "Label_ROMSIZE6"
        Me.Label_ROMSIZE6.Size = New System.Drawing.Size(11, 12)
        Me.Label_ROMSIZE6.TabIndex = 79
        Me.Label_ROMSIZE6.Text = "-"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(683, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 12)
        Me.Label11.TabIndex = 60
        Me.Label11.Text = "モード"
        '
        'Label_SRAMSIZE5
        '
        Me.Label_SRAMSIZE5.AutoSize = True
        Me.Label_SRAMSIZE5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_SRAMSIZE5.Location = New System.Drawing.Point(795, 132)
        Me.Label_SRAMSIZE5.Name = "Label_SRAMSIZE5"
        Me.Label_SRAMSIZE5.Size = New System.Drawing.Size(11, 12)
        Me.Label_SRAMSIZE5.TabIndex = 77
        Me.Label_SRAMSIZE5.Text = "-"
        '
        'Label_MODE0
        '
        Me.Label_MODE0.AutoSize = True
        Me.Label_MODE0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MODE0.Location = New System.Drawing.Point(683, 32)
        Me.Label_MODE0.Name = "Label_MODE0"
        Me.Label_MODE0.Size = New System.Drawing.Size(35, 12)
        Me.Label_MODE0.TabIndex = 61
        Me.Label_MODE0.Text = "-----"
        '
        'Label_ROMSIZE5
        '
        Me.Label_ROMSIZE5.AutoSize = True
        Me.Label_ROMSIZE5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_ROMSIZE5.Location = New System.Drawing.Point(730, 132)
        Me.Label_ROMSIZE5.Name = "Label_ROMSIZE5"
        Me.Label_ROMSIZE5.Size = New System.Drawing.Size(11, 12)
        Me.Label_ROMSIZE5.TabIndex = 78
        Me.Label_ROMSIZE5.Text = "-"
        '
        'Label_MODE1
        '
        Me.Label_MODE1.AutoSize = True
        Me.Label_MODE1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MODE1.Location = New System.Drawing.Point(683, 52)
        Me.Label_MODE1.Name = "Label_MODE1"
        Me.Label_MODE1.Size = New System.Drawing.Size(35, 12)
        Me.Label_MODE1.TabIndex = 62
        Me.Label_MODE1.Text = "-----"
        '
        'Label_SRAMSIZE4
        '
        Me.Label_SRAMSIZE4.AutoSize = True
        Me.Label_SRAMSIZE4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_SRAMSIZE4.Location = New System.Drawing.Point(795, 112)
        Me.Label_SRAMSIZE4.Name = "Label_SRAMSIZE4"
        Me.Label_SRAMSIZE4.Size = New System.Drawing.Size(11, 12)
        Me.Label_SRAMSIZE4.TabIndex = 86
        Me.Label_SRAMSIZE4.Text = "-"
        '
        'Label_MODE2
        '
        Me.Label_MODE2.AutoSize = True
        Me.Label_MODE2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MODE2.Location = New System.Drawing.Point(683, 72)
        Me.Label_MODE2.Name = "Label_MODE2"
        Me.Label_MODE2.Size = New System.Drawing.Size(35, 12)
        Me.Label_MODE2.TabIndex = 63
        Me.Label_MODE2.Text = "-----"
        '
        'Label_ROMSIZE4
        '
        Me.Label_ROMSIZE4.AutoSize = True
        Me.Label_ROMSIZE4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_ROMSIZE4.Location = New System.Drawing.Point(730, 112)
        Me.Label_ROMSIZE4.Name = "Label_ROMSIZE4"
        Me.Label_ROMSIZE4.Size = New System.Drawing.Size(11, 12)
        Me.Label_ROMSIZE4.TabIndex = 80
        Me.Label_ROMSIZE4.Text = "-"
        '
        'Label_MODE3
        '
        Me.Label_MODE3.AutoSize = True
        Me.Label_MODE3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MODE3.Location = New System.Drawing.Point(683, 92)
        Me.Label_MODE3.Name = "Label_MODE3"
        Me.Label_MODE3.Size = New System.Drawing.Size(35, 12)
        Me.Label_MODE3.TabIndex = 64
        Me.Label_MODE3.Text = "-----"
        '
        'Label_SRAMSIZE3
        '
        Me.Label_SRAMSIZE3.AutoSize = True
        Me.Label_SRAMSIZE3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_SRAMSIZE3.Location = New System.Drawing.Point(795, 92)
        Me.Label_SRAMSIZE3.Name = "Label_SRAMSIZE3"
        Me.Label_SRAMSIZE3.Size = New System.Drawing.Size(11, 12)
        Me.Label_SRAMSIZE3.TabIndex = 81
        Me.Label_SRAMSIZE3.Text = "-"
        '
        'Label_MODE4
        '
        Me.Label_MODE4.AutoSize = True
        Me.Label_MODE4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MODE4.Location = New System.Drawing.Point(683, 112)
        Me.Label_MODE4.Name = "Label_MODE4"
        Me.Label_MODE4.Size = New System.Drawing.Size(35, 12)
        Me.Label_MODE4.TabIndex = 65
        Me.Label_MODE4.Text = "-----"
        '
        'Label_ROMSIZE3
        '
        Me.Label_ROMSIZE3.AutoSize = True
        Me.Label_ROMSIZE3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_ROMSIZE3.Location = New System.Drawing.Point(730, 92)
        Me.Label_ROMSIZE3.Name = "Label_ROMSIZE3"
        Me.Label_ROMSIZE3.Size = New System.Drawing.Size(11, 12)
        Me.Label_ROMSIZE3.TabIndex = 82
        Me.Label_ROMSIZE3.Text = "-"
        '
        'Label_MODE5
        '
        Me.Label_MODE5.AutoSize = True
        Me.Label_MODE5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MODE5.Location = New System.Drawing.Point(683, 132)
        Me.Label_MODE5.Name = "Label_MODE5"
        Me.Label_MODE5.Size = New System.Drawing.Size(35, 12)
        Me.Label_MODE5.TabIndex = 66
        Me.Label_MODE5.Text = "-----"
        '
        'Label_SRAMSIZE2
        '
        Me.Label_SRAMSIZE2.AutoSize = True
        Me.Label_SRAMSIZE2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_SRAMSIZE2.Location = New System.Drawing.Point(795, 72)
        Me.Label_SRAMSIZE2.Name = "Label_SRAMSIZE2"
        Me.Label_SRAMSIZE2.Size = New System.Drawing.Size(11, 12)
        Me.Label_SRAMSIZE2.TabIndex = 83
        Me.Label_SRAMSIZE2.Text = "-"
        '
        'Label_MODE6
        '
        Me.Label_MODE6.AutoSize = True
        Me.Label_MODE6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MODE6.Location = New System.Drawing.Point(683, 152)
        Me.Label_MODE6.Name = "Label_MODE6"
        Me.Label_MODE6.Size = New System.Drawing.Size(35, 12)
        Me.Label_MODE6.TabIndex = 67
        Me.Label_MODE6.Text = "-----"
        '
        'Label_ROMSIZE2
        '
        Me.Label_ROMSIZE2.AutoSize = True
        Me.Label_ROMSIZE2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_ROMSIZE2.Location = New System.Drawing.Point(730, 72)
        Me.Label_ROMSIZE2.Name = "Label_ROMSIZE2"
        Me.Label_ROMSIZE2.Size = New System.Drawing.Size(11, 12)
        Me.Label_ROMSIZE2.TabIndex = 84
        Me.Label_ROMSIZE2.Text = "-"
        '
        'Label_MODE7
        '
        Me.Label_MODE7.AutoSize = True
        Me.Label_MODE7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MODE7.Location = New System.Drawing.Point(683, 172)
        Me.Label_MODE7.Name = "Label_MODE7"
        Me.Label_MODE7.Size = New System.Drawing.Size(35, 12)
        Me.Label_MODE7.TabIndex = 68
        Me.Label_MODE7.Text = "-----"
        '
        'Label_SRAMSIZE1
        '
        Me.Label_SRAMSIZE1.AutoSize = True
        Me.Label_SRAMSIZE1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_SRAMSIZE1.Location = New System.Drawing.Point(795, 52)
        Me.Label_SRAMSIZE1.Name = "Label_SRAMSIZE1"
        Me.Label_SRAMSIZE1.Size = New System.Drawing.Size(11, 12)
        Me.Label_SRAMSIZE1.TabIndex = 85
        Me.Label_SRAMSIZE1.Text = "-"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(730, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 12)
        Me.Label12.TabIndex = 69
        Me.Label12.Text = "Fブロック"
        '
        'Label_ROMSIZE1
        '
        Me.Label_ROMSIZE1.AutoSize = True
        Me.Label_ROMSIZE1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_ROMSIZE1.Location = New System.Drawing.Point(730, 52)
        Me.Label_ROMSIZE1.Name = "Label_ROMSIZE1"
        Me.Label_ROMSIZE1.Size = New System.Drawing.Size(11, 12)
        Me.Label_ROMSIZE1.TabIndex = 71
        Me.Label_ROMSIZE1.Text = "-"
        '
        'Label_ROMSIZE0
        '
        Me.Label_ROMSIZE0.AutoSize = True
        Me.Label_ROMSIZE0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_ROMSIZE0.Location = New System.Drawing.Point(730, 32)
        Me.Label_ROMSIZE0.Name = "Label_ROMSIZE0"
        Me.Label_ROMSIZE0.Size = New System.Drawing.Size(11, 12)
        Me.Label_ROMSIZE0.TabIndex = 70
        Me.Label_ROMSIZE0.Text = "-"
        '
        'Label_SRAMSIZE0
        '
        Me.Label_SRAMSIZE0.AutoSize = True
        Me.Label_SRAMSIZE0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_SRAMSIZE0.Location = New System.Drawing.Point(795, 32)
        Me.Label_SRAMSIZE0.Name = "Label_SRAMSIZE0"
        Me.Label_SRAMSIZE0.Size = New System.Drawing.Size(11, 12)
        Me.Label_SRAMSIZE0.TabIndex = 72
        Me.Label_SRAMSIZE0.Text = "-"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox_ROMSRAM)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(546, 229)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "ROM吸い出し / セーブデータ読書"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox_ROMSRAM
        '
        Me.GroupBox_ROMSRAM.Controls.Add(Me.Button_カセット交換)
        Me.GroupBox_ROMSRAM.Controls.Add(Me.ListView_SFM_MENU)
        Me.GroupBox_ROMSRAM.Controls.Add(Me.GroupBox_セーブデータ)
        Me.GroupBox_ROMSRAM.Controls.Add(Me.Button_ROM情報取得)
        Me.GroupBox_ROMSRAM.Controls.Add(Me.GroupBox_ROM吸い出し)
        Me.GroupBox_ROMSRAM.Enabled = False
        Me.GroupBox_ROMSRAM.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox_ROMSRAM.Name = "GroupBox_ROMSRAM"
        Me.GroupBox_ROMSRAM.Size = New System.Drawing.Size(534, 218)
        Me.GroupBox_ROMSRAM.TabIndex = 48
        Me.GroupBox_ROMSRAM.TabStop = False
        '
        'Button_カセット交換
        '
        Me.Button_カセット交換.Enabled = False
        Me.Button_カセット交換.Location = New System.Drawing.Point(19, 182)
        Me.Button_カセット交換.Name = "Button_カセット交換"
        Me.Button_カセット交換.Size = New System.Drawing.Size(118, 23)
        Me.Button_カセット交換.TabIndex = 32
        Me.Button_カセット交換.Text = "カセット交換"
        Me.Button_カセット交換.UseVisualStyleBackColor = True
        '
        'ListView_SFM_MENU
        '
        Me.ListView_SFM_MENU.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader2, Me.ColumnHeader5, Me.ColumnHeader3, Me.ColumnHeader6})
        Me.ListView_SFM_MENU.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_SFM_MENU.FullRowSelect = True
        Me.ListView_SFM_MENU.GridLines = True
        Me.ListView_SFM_MENU.HideSelection = False
        Me.ListView_SFM_MENU.Location = New System.Drawing.Point(6, 10)
        Me.ListView_SFM_MENU.MultiSelect = False
        Me.ListView_SFM_MENU.Name = "ListView_SFM_MENU"
        Me.ListView_SFM_MENU.Size = New System.Drawing.Size(522, 125)
        Me.ListView_SFM_MENU.TabIndex = 30
        Me.ListView_SFM_MENU.UseCompatibleStateImageBehavior = False
        Me.ListView_SFM_MENU.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "No"
        Me.ColumnHeader4.Width = 30
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "タイトル"
        Me.ColumnHeader2.Width = 285
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "MODE"
        Me.ColumnHeader5.Width = 50
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Fブロック"
        Me.ColumnHeader3.Width = 67
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Bブロック"
        Me.ColumnHeader6.Width = 67
        '
        'GroupBox_セーブデータ
        '
        Me.GroupBox_セーブデータ.Controls.Add(Me.CheckBox_ダンプ)
        Me.GroupBox_セーブデータ.Controls.Add(Me.Button_SRAM読込)
        Me.GroupBox_セーブデータ.Controls.Add(Me.Label_R_CRC)
        Me.GroupBox_セーブデータ.Controls.Add(Me.CheckBox_保存)
        Me.GroupBox_セーブデータ.Controls.Add(Me.Label17)
        Me.GroupBox_セーブデータ.Controls.Add(Me.Label_W_CRC)
        Me.GroupBox_セーブデータ.Controls.Add(Me.Label18)
        Me.GroupBox_セーブデータ.Controls.Add(Me.Button_SRAM書込)
        Me.GroupBox_セーブデータ.Enabled = False
        Me.GroupBox_セーブデータ.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_セーブデータ.Location = New System.Drawing.Point(276, 141)
        Me.GroupBox_セーブデータ.Name = "GroupBox_セーブデータ"
        Me.GroupBox_セーブデータ.Size = New System.Drawing.Size(252, 73)
        Me.GroupBox_セーブデータ.TabIndex = 47
        Me.GroupBox_セーブデータ.TabStop = False
        Me.GroupBox_セーブデータ.Text = "セーブデータ読書"
        '
        'CheckBox_ダンプ
        '
        Me.CheckBox_ダンプ.AutoSize = True
        Me.CheckBox_ダンプ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_ダンプ.Location = New System.Drawing.Point(200, 28)
        Me.CheckBox_ダンプ.Name = "CheckBox_ダンプ"
        Me.CheckBox_ダンプ.Size = New System.Drawing.Size(51, 16)
        Me.CheckBox_ダンプ.TabIndex = 38
        Me.CheckBox_ダンプ.Text = "ダンプ"
        Me.CheckBox_ダンプ.UseVisualStyleBackColor = True
        '
        'Button_SRAM読込
        '
        Me.Button_SRAM読込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_SRAM読込.Location = New System.Drawing.Point(109, 16)
        Me.Button_SRAM読込.Name = "Button_SRAM読込"
        Me.Button_SRAM読込.Size = New System.Drawing.Size(85, 23)
        Me.Button_SRAM読込.TabIndex = 36
        Me.Button_SRAM読込.Text = "[No.0] 読込"
        Me.Button_SRAM読込.UseVisualStyleBackColor = True
        '
        'Label_R_CRC
        '
        Me.Label_R_CRC.AutoSize = True
        Me.Label_R_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_R_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_R_CRC.Location = New System.Drawing.Point(50, 21)
        Me.Label_R_CRC.Name = "Label_R_CRC"
        Me.Label_R_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_R_CRC.TabIndex = 5
        Me.Label_R_CRC.Text = "--------"
        '
        'CheckBox_保存
        '
        Me.CheckBox_保存.AutoSize = True
        Me.CheckBox_保存.Checked = True
        Me.CheckBox_保存.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_保存.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_保存.Location = New System.Drawing.Point(200, 10)
        Me.CheckBox_保存.Name = "CheckBox_保存"
        Me.CheckBox_保存.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox_保存.TabIndex = 37
        Me.CheckBox_保存.Text = "保存"
        Me.CheckBox_保存.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(6, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 12)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "CRC32:"
        '
        'Label_W_CRC
        '
        Me.Label_W_CRC.AutoSize = True
        Me.Label_W_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_W_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_W_CRC.Location = New System.Drawing.Point(50, 50)
        Me.Label_W_CRC.Name = "Label_W_CRC"
        Me.Label_W_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_W_CRC.TabIndex = 5
        Me.Label_W_CRC.Text = "--------"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(6, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 12)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "CRC32:"
        '
        'Button_SRAM書込
        '
        Me.Button_SRAM書込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_SRAM書込.Location = New System.Drawing.Point(109, 45)
        Me.Button_SRAM書込.Name = "Button_SRAM書込"
        Me.Button_SRAM書込.Size = New System.Drawing.Size(85, 23)
        Me.Button_SRAM書込.TabIndex = 39
        Me.Button_SRAM書込.Text = "[No.0] 書込"
        Me.Button_SRAM書込.UseVisualStyleBackColor = True
        '
        'Button_ROM情報取得
        '
        Me.Button_ROM情報取得.Location = New System.Drawing.Point(19, 148)
        Me.Button_ROM情報取得.Name = "Button_ROM情報取得"
        Me.Button_ROM情報取得.Size = New System.Drawing.Size(118, 23)
        Me.Button_ROM情報取得.TabIndex = 31
        Me.Button_ROM情報取得.Text = "ROM情報取得"
        Me.Button_ROM情報取得.UseVisualStyleBackColor = True
        '
        'GroupBox_ROM吸い出し
        '
        Me.GroupBox_ROM吸い出し.Controls.Add(Me.RadioButton_SFC)
        Me.GroupBox_ROM吸い出し.Controls.Add(Me.RadioButton_SMC)
        Me.GroupBox_ROM吸い出し.Controls.Add(Me.Button_ROM吸出)
        Me.GroupBox_ROM吸い出し.Enabled = False
        Me.GroupBox_ROM吸い出し.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_ROM吸い出し.Location = New System.Drawing.Point(154, 141)
        Me.GroupBox_ROM吸い出し.Name = "GroupBox_ROM吸い出し"
        Me.GroupBox_ROM吸い出し.Size = New System.Drawing.Size(116, 73)
        Me.GroupBox_ROM吸い出し.TabIndex = 46
        Me.GroupBox_ROM吸い出し.TabStop = False
        Me.GroupBox_ROM吸い出し.Text = "ROM吸い出し"
        '
        'RadioButton_SFC
        '
        Me.RadioButton_SFC.AutoSize = True
        Me.RadioButton_SFC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_SFC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton_SFC.Location = New System.Drawing.Point(65, 18)
        Me.RadioButton_SFC.Name = "RadioButton_SFC"
        Me.RadioButton_SFC.Size = New System.Drawing.Size(41, 16)
        Me.RadioButton_SFC.TabIndex = 34
        Me.RadioButton_SFC.Text = "sfc"
        Me.RadioButton_SFC.UseVisualStyleBackColor = True
        '
        'RadioButton_SMC
        '
        Me.RadioButton_SMC.AutoSize = True
        Me.RadioButton_SMC.Checked = True
        Me.RadioButton_SMC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_SMC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton_SMC.Location = New System.Drawing.Point(18, 18)
        Me.RadioButton_SMC.Name = "RadioButton_SMC"
        Me.RadioButton_SMC.Size = New System.Drawing.Size(41, 16)
        Me.RadioButton_SMC.TabIndex = 33
        Me.RadioButton_SMC.TabStop = True
        Me.RadioButton_SMC.Text = "smc"
        Me.RadioButton_SMC.UseVisualStyleBackColor = True
        '
        'Button_ROM吸出
        '
        Me.Button_ROM吸出.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_ROM吸出.Location = New System.Drawing.Point(6, 43)
        Me.Button_ROM吸出.Name = "Button_ROM吸出"
        Me.Button_ROM吸出.Size = New System.Drawing.Size(104, 23)
        Me.Button_ROM吸出.TabIndex = 35
        Me.Button_ROM吸出.Text = "[No.0] 吸い出し"
        Me.Button_ROM吸出.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.Black
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel1.Location = New System.Drawing.Point(490, 32)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(69, 12)
        Me.LinkLabel1.TabIndex = 115
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "詳細表示 >>"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Black
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(574, 521)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ListView1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(910, 1000)
        Me.MinimumSize = New System.Drawing.Size(590, 400)
        Me.Name = "Form1"
        Me.Text = "SFメモリ書換2 for カメレオンUSB [V1.04] "
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox_書き換え.ResumeLayout(False)
        Me.GroupBox_書き換え.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox_ROMSRAM.ResumeLayout(False)
        Me.GroupBox_セーブデータ.ResumeLayout(False)
        Me.GroupBox_セーブデータ.PerformLayout()
        Me.GroupBox_ROM吸い出し.ResumeLayout(False)
        Me.GroupBox_ROM吸い出し.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace

Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.オプションToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バックアップToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全バックアップToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.復元ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GBメモリNPMMENU吸い出しToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GBメモリコピー品判定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NPタイトルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.デバッグToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_コマンドバンクROM読込RAM読込 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.デバッグ_フラッシュデバイス読込 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.デバッグ_ブートセクター読込 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_ブートセクター書込100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.デバッグ_フラッシュイレースのみ = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_フラッシュイレース書込 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.デバッグ_全セーブデータ読込20000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_全セーブデータ書込20000 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.デバッグ_データ保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_メニュー保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.デバッグ_WINビットマップGBビットマップ変換 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.デバッグ_MBC6フラッシュデバイス読込 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_MBC6フラッシュ隠しセクター読込 = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_MBC6フラッシュ隠しセクターイレース = New System.Windows.Forms.ToolStripMenuItem()
        Me.デバッグ_MBC6フラッシュ隠しセクター書込み = New System.Windows.Forms.ToolStripMenuItem()
        Me.MBCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PIC32接続_Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PI32切断_Menu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox_書き換え = New System.Windows.Forms.GroupBox()
        Me.Button_CL0 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button_ゲームリストプレビュー = New System.Windows.Forms.Button()
        Me.TextBox_index0 = New System.Windows.Forms.TextBox()
        Me.TextBox_index1 = New System.Windows.Forms.TextBox()
        Me.Button_全クリア = New System.Windows.Forms.Button()
        Me.TextBox_bitmap1 = New System.Windows.Forms.TextBox()
        Me.Button_CL7 = New System.Windows.Forms.Button()
        Me.TextBox_index2 = New System.Windows.Forms.TextBox()
        Me.Button_CL6 = New System.Windows.Forms.Button()
        Me.TextBox_bitmap2 = New System.Windows.Forms.TextBox()
        Me.Button_CL5 = New System.Windows.Forms.Button()
        Me.TextBox_index3 = New System.Windows.Forms.TextBox()
        Me.Button_CL4 = New System.Windows.Forms.Button()
        Me.TextBox_bitmap3 = New System.Windows.Forms.TextBox()
        Me.Button_CL3 = New System.Windows.Forms.Button()
        Me.TextBox_index4 = New System.Windows.Forms.TextBox()
        Me.Button_CL2 = New System.Windows.Forms.Button()
        Me.TextBox_bitmap4 = New System.Windows.Forms.TextBox()
        Me.Button_CL1 = New System.Windows.Forms.Button()
        Me.TextBox_index5 = New System.Windows.Forms.TextBox()
        Me.TextBox_bitmap5 = New System.Windows.Forms.TextBox()
        Me.TextBox_index6 = New System.Windows.Forms.TextBox()
        Me.TextBox_bitmap6 = New System.Windows.Forms.TextBox()
        Me.TextBox_index7 = New System.Windows.Forms.TextBox()
        Me.TextBox_bitmap7 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button_GBメモリ書換 = New System.Windows.Forms.Button()
        Me.Label_nul文字変換 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label_B_TOTAL = New System.Windows.Forms.Label()
        Me.Label_F_TOTAL = New System.Windows.Forms.Label()
        Me.Label_MBC7 = New System.Windows.Forms.Label()
        Me.Label_BBLOCK7 = New System.Windows.Forms.Label()
        Me.Label_FBLOCK7 = New System.Windows.Forms.Label()
        Me.Label_MBC6 = New System.Windows.Forms.Label()
        Me.Label_BBLOCK6 = New System.Windows.Forms.Label()
        Me.Label_FBLOCK6 = New System.Windows.Forms.Label()
        Me.Label_MBC5 = New System.Windows.Forms.Label()
        Me.Label_BBLOCK5 = New System.Windows.Forms.Label()
        Me.Label_FBLOCK5 = New System.Windows.Forms.Label()
        Me.Label_MBC4 = New System.Windows.Forms.Label()
        Me.Label_BBLOCK4 = New System.Windows.Forms.Label()
        Me.Label_FBLOCK4 = New System.Windows.Forms.Label()
        Me.Label_MBC3 = New System.Windows.Forms.Label()
        Me.Label_BBLOCK3 = New System.Windows.Forms.Label()
        Me.Label_FBLOCK3 = New System.Windows.Forms.Label()
        Me.Label_MBC2 = New System.Windows.Forms.Label()
        Me.Label_BBLOCK2 = New System.Windows.Forms.Label()
        Me.Label_FBLOCK2 = New System.Windows.Forms.Label()
        Me.Label_MBC1 = New System.Windows.Forms.Label()
        Me.Label_BBLOCK1 = New System.Windows.Forms.Label()
        Me.Label_FBLOCK1 = New System.Windows.Forms.Label()
        Me.Label_TITLE7 = New System.Windows.Forms.Label()
        Me.Label_TITLE6 = New System.Windows.Forms.Label()
        Me.Label_TITLE5 = New System.Windows.Forms.Label()
        Me.Label_TITLE4 = New System.Windows.Forms.Label()
        Me.Label_TITLE3 = New System.Windows.Forms.Label()
        Me.Label_TITLE2 = New System.Windows.Forms.Label()
        Me.Label_TITLE1 = New System.Windows.Forms.Label()
        Me.Label_TITLE0 = New System.Windows.Forms.Label()
        Me.Label_MBC0 = New System.Windows.Forms.Label()
        Me.Label_BBLOCK0 = New System.Windows.Forms.Label()
        Me.Label_FBLOCK0 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox_GBM = New System.Windows.Forms.GroupBox()
        Me.Button_GBM_カートリッジ交換 = New System.Windows.Forms.Button()
        Me.GroupBox_GBM_セーブ読書 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_GBM_DUMP = New System.Windows.Forms.CheckBox()
        Me.CheckBox_GBM_保存 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button_GBM_セーブ読込 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button_GBM_セーブ書込 = New System.Windows.Forms.Button()
        Me.Label_GBM_W_CRC = New System.Windows.Forms.Label()
        Me.Label_GBM_R_CRC = New System.Windows.Forms.Label()
        Me.ListView_GBM_ROM情報 = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Button_GBM_ROM情報取得 = New System.Windows.Forms.Button()
        Me.GroupBox_GBM_ROM吸い出し = New System.Windows.Forms.GroupBox()
        Me.Button_GBM_ROM吸い出し = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox_MBC17 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_MBC17_セーブ読書 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_MBC17_DUMP = New System.Windows.Forms.CheckBox()
        Me.CheckBox_MBC17_保存 = New System.Windows.Forms.CheckBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label_MBC17_W_CRC = New System.Windows.Forms.Label()
        Me.Label_MBC17_R_CRC = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Button_MBC17_セーブ書込 = New System.Windows.Forms.Button()
        Me.Button_MBC17_セーブ読込 = New System.Windows.Forms.Button()
        Me.GroupBox_MBC17_ROM吸い出し = New System.Windows.Forms.GroupBox()
        Me.GroupBox_特殊MBC1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_MBC1_44 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_MBC1_2222 = New System.Windows.Forms.CheckBox()
        Me.Button_MBC17_ROM吸い出し = New System.Windows.Forms.Button()
        Me.GroupBox_MBC17_ROM情報 = New System.Windows.Forms.GroupBox()
        Me.Button_MBC17_カートリッジ交換 = New System.Windows.Forms.Button()
        Me.Button_MBC17_ROM情報取得 = New System.Windows.Forms.Button()
        Me.Label_MBC17_RAMSIZE = New System.Windows.Forms.Label()
        Me.Label_MBC17_ROMSIZE = New System.Windows.Forms.Label()
        Me.Label_MBC17_CHIP = New System.Windows.Forms.Label()
        Me.Label_MBC17_TITLE = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox_MMM01 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_MMM01_ROM情報 = New System.Windows.Forms.GroupBox()
        Me.Button_MMM01_カートリッジ交換 = New System.Windows.Forms.Button()
        Me.Button_MMM01_ROM情報取得 = New System.Windows.Forms.Button()
        Me.Label_MMM01_RAMSIZE = New System.Windows.Forms.Label()
        Me.Label_MMM01_ROMSIZE = New System.Windows.Forms.Label()
        Me.Label_MMM01_CHIP = New System.Windows.Forms.Label()
        Me.Label_MMM01_TITLE = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.GroupBox_MMM01_ROM吸い出し = New System.Windows.Forms.GroupBox()
        Me.GroupBox_MMM01_フォーマット = New System.Windows.Forms.GroupBox()
        Me.RadioButton_HEAD_B = New System.Windows.Forms.RadioButton()
        Me.RadioButton_HEAD_F = New System.Windows.Forms.RadioButton()
        Me.Button_MMM01_ROM吸い出し = New System.Windows.Forms.Button()
        Me.GroupBox_MMM01_セーブ読書 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_MMM01_DUMP = New System.Windows.Forms.CheckBox()
        Me.CheckBox_MMM01_保存 = New System.Windows.Forms.CheckBox()
        Me.Button_MMM01_セーブ書込 = New System.Windows.Forms.Button()
        Me.Button_MMM01_セーブ読込 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label_MMM01_W_CRC = New System.Windows.Forms.Label()
        Me.Label_MMM01_R_CRC = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox_MBC6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_MBC6_ROM情報 = New System.Windows.Forms.GroupBox()
        Me.Button_MBC6_カートリッジ交換 = New System.Windows.Forms.Button()
        Me.Button_MBC6_ROM情報取得 = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label_MBC6_FLASHSIZE = New System.Windows.Forms.Label()
        Me.Label_MBC6_RAMSIZE = New System.Windows.Forms.Label()
        Me.Label_MBC6_ROMSIZE = New System.Windows.Forms.Label()
        Me.Label_MBC6_CHIP = New System.Windows.Forms.Label()
        Me.Label_MBC6_TITLE = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GroupBox_MBC6_FLASH読書 = New System.Windows.Forms.GroupBox()
        Me.Button_MBC6_FLASH読込 = New System.Windows.Forms.Button()
        Me.Button_MBC6_FLASH書込 = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label_MBC6_FLASH_W_CRC = New System.Windows.Forms.Label()
        Me.Label_MBC6_FLASH_R_CRC = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox_MBC6_セーブ読書 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_MBC6_DUMP = New System.Windows.Forms.CheckBox()
        Me.CheckBox_MBC6_保存 = New System.Windows.Forms.CheckBox()
        Me.Button_MBC6_セーブ書込 = New System.Windows.Forms.Button()
        Me.Button_MBC6_セーブ読込 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label_MBC6_W_CRC = New System.Windows.Forms.Label()
        Me.Label_MBC6_R_CRC = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox_MBC6_ROM吸い出し = New System.Windows.Forms.GroupBox()
        Me.Button_MBC6_ROM吸い出し = New System.Windows.Forms.Button()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox_TAMA5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox_TAMA5_セーブ読書 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_TAMA5_DUMP = New System.Windows.Forms.CheckBox()
        Me.CheckBox_TAMA5_保存 = New System.Windows.Forms.CheckBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label_TAMA5_W_CRC = New System.Windows.Forms.Label()
        Me.Label_TAMA5_R_CRC = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Button_TAMA5_セーブ読込 = New System.Windows.Forms.Button()
        Me.Button_TAMA5_セーブ書込 = New System.Windows.Forms.Button()
        Me.GroupBox_TAMA5_ROM吸い出し = New System.Windows.Forms.GroupBox()
        Me.Button_TAMA5_ROM吸い出し = New System.Windows.Forms.Button()
        Me.GroupBox_TAMA5_ROM情報 = New System.Windows.Forms.GroupBox()
        Me.Button_TAMA5_カートリッジ交換 = New System.Windows.Forms.Button()
        Me.Button_TAMA5_ROM情報取得 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label_TAMA5_RAMSIZE = New System.Windows.Forms.Label()
        Me.Label_TAMA5_ROMSIZE = New System.Windows.Forms.Label()
        Me.Label_TAMA5_CHIP = New System.Windows.Forms.Label()
        Me.Label_TAMA5_TITLE = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox_MAC_GBD = New System.Windows.Forms.GroupBox()
        Me.GroupBox_GBD_セーブ読書 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_GBD_DUMP = New System.Windows.Forms.CheckBox()
        Me.CheckBox_GBD_保存 = New System.Windows.Forms.CheckBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label_GBD_W_CRC = New System.Windows.Forms.Label()
        Me.Label_GBD_R_CRC = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Button_GBD_セーブ読込 = New System.Windows.Forms.Button()
        Me.Button_GBD_セーブ書込 = New System.Windows.Forms.Button()
        Me.GroupBox_GBD_ROM吸い出し = New System.Windows.Forms.GroupBox()
        Me.Button_GBD_ROM吸い出し = New System.Windows.Forms.Button()
        Me.GroupBox_GBD_ROM情報 = New System.Windows.Forms.GroupBox()
        Me.Button_GBD_カートリッジ交換 = New System.Windows.Forms.Button()
        Me.Button_GBD_ROM情報取得 = New System.Windows.Forms.Button()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label_GBD_RAMSIZE = New System.Windows.Forms.Label()
        Me.Label_GBD_ROMSIZE = New System.Windows.Forms.Label()
        Me.Label_GBD_CHIP = New System.Windows.Forms.Label()
        Me.Label_GBD_TITLE = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ログクリアToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox_書き換え.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox_GBM.SuspendLayout()
        Me.GroupBox_GBM_セーブ読書.SuspendLayout()
        Me.GroupBox_GBM_ROM吸い出し.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox_MBC17.SuspendLayout()
        Me.GroupBox_MBC17_セーブ読書.SuspendLayout()
        Me.GroupBox_MBC17_ROM吸い出し.SuspendLayout()
        Me.GroupBox_特殊MBC1.SuspendLayout()
        Me.GroupBox_MBC17_ROM情報.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox_MMM01.SuspendLayout()
        Me.GroupBox_MMM01_ROM情報.SuspendLayout()
        Me.GroupBox_MMM01_ROM吸い出し.SuspendLayout()
        Me.GroupBox_MMM01_フォーマット.SuspendLayout()
        Me.GroupBox_MMM01_セーブ読書.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox_MBC6.SuspendLayout()
        Me.GroupBox_MBC6_ROM情報.SuspendLayout()
        Me.GroupBox_MBC6_FLASH読書.SuspendLayout()
        Me.GroupBox_MBC6_セーブ読書.SuspendLayout()
        Me.GroupBox_MBC6_ROM吸い出し.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox_TAMA5.SuspendLayout()
        Me.GroupBox_TAMA5_セーブ読書.SuspendLayout()
        Me.GroupBox_TAMA5_ROM吸い出し.SuspendLayout()
        Me.GroupBox_TAMA5_ROM情報.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox_MAC_GBD.SuspendLayout()
        Me.GroupBox_GBD_セーブ読書.SuspendLayout()
        Me.GroupBox_GBD_ROM吸い出し.SuspendLayout()
        Me.GroupBox_GBD_ROM情報.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        'MenuStrip1
        Me.MenuStrip1.Font = New System.Drawing.Font("Yu Gothic UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.オプションToolStripMenuItem, Me.MBCToolStripMenuItem, Me.PIC32接続_Menu, Me.PI32切断_Menu})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(564, 24)
        Me.MenuStrip1.TabIndex = 30
        Me.MenuStrip1.Text = "MenuStrip1"
        'オプションToolStripMenuItem
        Me.オプションToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バックアップToolStripMenuItem, Me.GBメモリNPMMENU吸い出しToolStripMenuItem, Me.GBメモリコピー品判定ToolStripMenuItem, Me.ToolStripSeparator1, Me.NPタイトルToolStripMenuItem, Me.ToolStripSeparator8, Me.デバッグToolStripMenuItem1})
        Me.オプションToolStripMenuItem.Enabled = False
        Me.オプションToolStripMenuItem.Font = New System.Drawing.Font("Yu Gothic UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.オプションToolStripMenuItem.Name = "オプションToolStripMenuItem"
        Me.オプションToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.オプションToolStripMenuItem.Text = "オプション"
        'バックアップToolStripMenuItem
        Me.バックアップToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.全バックアップToolStripMenuItem, Me.復元ToolStripMenuItem1})
        Me.バックアップToolStripMenuItem.Name = "バックアップToolStripMenuItem"
        Me.バックアップToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.バックアップToolStripMenuItem.Text = "GBメモリ バックアップ/復元"
        '全バックアップToolStripMenuItem
        Me.全バックアップToolStripMenuItem.Name = "全バックアップToolStripMenuItem"
        Me.全バックアップToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.全バックアップToolStripMenuItem.Text = "全バックアップ"
        '復元ToolStripMenuItem1
        Me.復元ToolStripMenuItem1.Name = "復元ToolStripMenuItem1"
        Me.復元ToolStripMenuItem1.Size = New System.Drawing.Size(139, 22)
        Me.復元ToolStripMenuItem1.Text = "復元"
        'GBメモリNPMMENU吸い出しToolStripMenuItem
        Me.GBメモリNPMMENU吸い出しToolStripMenuItem.Name = "GBメモリNPMMENU吸い出しToolStripMenuItem"
        Me.GBメモリNPMMENU吸い出しToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.GBメモリNPMMENU吸い出しToolStripMenuItem.Text = "GBメモリ マルチメニュー(NP M-MENU) 吸い出し"
        'GBメモリコピー品判定ToolStripMenuItem
        Me.GBメモリコピー品判定ToolStripMenuItem.Name = "GBメモリコピー品判定ToolStripMenuItem"
        Me.GBメモリコピー品判定ToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.GBメモリコピー品判定ToolStripMenuItem.Text = "GBメモリ コピー品判定"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(297, 6)
        'NPタイトルToolStripMenuItem
        Me.NPタイトルToolStripMenuItem.Name = "NPタイトルToolStripMenuItem"
        Me.NPタイトルToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.NPタイトルToolStripMenuItem.Text = "NPタイトル"
        'ToolStripSeparator8
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(297, 6)
        'デバッグToolStripMenuItem1
        Me.デバッグToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.デバッグ_コマンドバンクROM読込RAM読込, Me.ToolStripSeparator9, Me.デバッグ_フラッシュデバイス読込, Me.ToolStripSeparator10, Me.デバッグ_ブートセクター読込, Me.デバッグ_ブートセクター書込100, Me.ToolStripSeparator11, Me.デバッグ_フラッシュイレースのみ, Me.デバッグ_フラッシュイレース書込, Me.ToolStripSeparator12, Me.デバッグ_全セーブデータ読込20000, Me.デバッグ_全セーブデータ書込20000, Me.ToolStripSeparator13, Me.デバッグ_データ保存, Me.デバッグ_メニュー保存, Me.ToolStripSeparator14, Me.デバッグ_WINビットマップGBビットマップ変換, Me.ToolStripSeparator15, Me.デバッグ_MBC6フラッシュデバイス読込, Me.デバッグ_MBC6フラッシュ隠しセクター読込, Me.デバッグ_MBC6フラッシュ隠しセクターイレース, Me.デバッグ_MBC6フラッシュ隠しセクター書込み})
        Me.デバッグToolStripMenuItem1.Enabled = False
        Me.デバッグToolStripMenuItem1.Name = "デバッグToolStripMenuItem1"
        Me.デバッグToolStripMenuItem1.Size = New System.Drawing.Size(300, 22)
        Me.デバッグToolStripMenuItem1.Text = "デバッグ"
        'デバッグ_コマンドバンクROM読込RAM読込
        Me.デバッグ_コマンドバンクROM読込RAM読込.Name = "デバッグ_コマンドバンクROM読込RAM読込"
        Me.デバッグ_コマンドバンクROM読込RAM読込.Size = New System.Drawing.Size(270, 22)
        Me.デバッグ_コマンドバンクROM読込RAM読込.Text = "コマンド / バンク / ROM読込 / RAM読込"
        'ToolStripSeparator9
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(267, 6)
        'デバッグ_フラッシュデバイス読込
        Me.デバッグ_フラッシュデバイス読込.Name = "デバッグ_フラッシュデバイス読込"
        Me.デバッグ_フラッシュデバイス読込.Size = New System.Drawing.Size(270, 22)
        Me.デバッグ_フラッシュデバイス読込.Text = "フラッシュデバイス読込"
        'ToolStripSeparator10
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(267, 6)
        'デバッグ_ブートセクター読込
        Me.デバッグ_ブートセクター読込.Name = "デバッグ_ブートセクター読込"
        Me.デバッグ_ブートセクター読込.Size = New System.Drawing.Size(270, 22)
        Me.デバッグ_ブートセクター読込.Text = "ブートセクター読込[$100]"
        'デバッグ_ブートセクター書込100
        Me.デバッグ_ブートセクター書込100.Name = "デバッグ_ブートセクター書込100"
        Me.デバッグ_ブートセクター書込100.Size = New System.Drawing.Size(270, 22)
        Me.デバッグ_ブートセクター書込100.Text = "ブートセクター書込[$100]"
        'ToolStripSeparator11
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(267, 6)
        'デバッグ_フラッシュイレースのみ
        Me.デバッグ_フラッシュイレースのみ.Name = "デバッグ_フラッシュイレースのみ"
        Me.デバッグ_フラッシュイレースのみ.Size = New System.Drawing.Size(270, 22)
        Me.デバッグ_フラッシュイレースのみ.Text = "フラッシュイレースのみ"
        'デバッグ_フラッシュイレース書込
        Me.デバッグ_フラッシュイレース書込.Name = "デバッグ_フラッシュイレース書込"
        Me.デバッグ_フラッシュイレース書込.Size = New System.Drawing.Size(270, 22)
        Me.デバッグ_フラッシュイレース書込.Text = "フラッシュイレース→書込"
        'ToolStripSeparator12
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(267, 6)
        'デバッグ_全セーブデータ読込20000
        Me.デバッグ_全セーブデータ読込20000.Name = "デバッグ_全セーブデータ読込20000"
        Me.デバッグ_全セーブデータ読込20000.Size = New System.Drawing.Size(270, 22)
        Me.デバッグ_全セーブデータ読込20000.Text = "全セーブデータ読込[$20000]"
        'デバッグ_全セーブデータ書込20000
        Me.デバッグ_全セーブデータ書込20000.Name = "デバッグ_全セーブデータ書込20000"
        Me.デバッグ_全セーブデータ書込20000.Size = New System.Drawing.Size(270, 22)
        Me.デバッグ_全セーブデータ書込20000.Text = "全セーブデータ書込[$20000]"
        'ToolStripSeparator13
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(267, 6)
        'デバッグ_データ保存
        Me.デバッグ_データ保存.Name = "デバッグ_データ保存"
        Me.デバッグ_データ保存.Size = New System.Drawing.Size(270, 22)
        Me.デバッグ_データ保存.Text = "データ保存"
        'デバッグ_メニュー保存
        Me.デバッグ_メニュー保存.Name = "デバッグ_メニュー保存"
        Me.デバッグ_メニュー保存.Size = New System.Drawing.Size(270, 22)
        Me.デバッグ_メニュー保存.Text = "メニュー保存"
        'ToolStripSeparator14
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(267, 6)
        'デバッグ_WINビットマップGBビットマップ変換
        Me.デバッグ_WINビットマップGBビットマップ変換.Name = "デバッグ_WINビットマップGBビットマップ変換"
        Me.デバッグ_WINビットマップGBビットマップ変換.Size = New System.Drawing.Size(270, 22)
        Me.デバッグ_WINビットマップGBビットマップ変換.Text = "WINビットマップ→GBビットマップ変換"
        'ToolStripSeparator15
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(267, 6)
        'デバッグ_MBC6フラッシュデバイス読込
        Me.デバッグ_MBC6フラッシュデバイス読込.Name = "デバッグ_MBC6フラッシュデバイス読込"
        Me.デバッグ_MBC6フラッシュデバイス読込.Size = New System.Drawing.Size(270, 22)
        Me.デバッグ_MBC6フラッシュデバイス読込.Text = "MBC6 フラッシュ デバイス読込"
        'デバッグ_MBC6フラッシュ隠しセクター読込
        Me.デバッグ_MBC6フラッシュ隠しセクター読込.Name = "デバッグ_MBC6フラッシュ隠しセクター読込"
        Me.デバッグ_MBC6フラッシュ隠しセクター読込.Size = New System.Drawing.Size(270, 22)
        Me.デバッグ_MBC6フラッシュ隠しセクター読込.Text = "MBC6 フラッシュ 隠しセクター読込"
        'デバッグ_MBC6フラッシュ隠しセクターイレース
        Me.デバッグ_MBC6フラッシュ隠しセクターイレース.Name = "デバッグ_MBC6フラッシュ隠しセクターイレース"
        Me.デバッグ_MBC6フラッシュ隠しセクターイレース.Size = New System.Drawing.Size(270, 22)
        Me.デバッグ_MBC6フラッシュ隠しセクターイレース.Text = "MBC6 フラッシュ 隠しセクターイレース"
        'デバッグ_MBC6フラッシュ隠しセクター書込み
        Me.デバッグ_MBC6フラッシュ隠しセクター書込み.Name = "デバッグ_MBC6フラッシュ隠しセクター書込み"
        Me.デバッグ_MBC6フラッシュ隠しセクター書込み.Size = New System.Drawing.Size(270, 22)
        Me.デバッグ_MBC6フラッシュ隠しセクター書込み.Text = "MBC6 フラッシュ 隠しセクター書込み"
        'MBCToolStripMenuItem
        Me.MBCToolStripMenuItem.Name = "MBCToolStripMenuItem"
        Me.MBCToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.MBCToolStripMenuItem.Text = "特殊MBC"
        'PIC32接続_Menu
        Me.PIC32接続_Menu.Font = New System.Drawing.Font("Yu Gothic UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PIC32接続_Menu.Name = "PIC32接続_Menu"
        Me.PIC32接続_Menu.Size = New System.Drawing.Size(72, 20)
        Me.PIC32接続_Menu.Text = "PIC32接続"
        'PI32切断_Menu
        Me.PI32切断_Menu.Enabled = False
        Me.PI32切断_Menu.Font = New System.Drawing.Font("Yu Gothic UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PI32切断_Menu.Name = "PI32切断_Menu"
        Me.PI32切断_Menu.Size = New System.Drawing.Size(72, 20)
        Me.PI32切断_Menu.Text = "PIC32切断"
        'TabControl1
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(12, 30)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(542, 251)
        Me.TabControl1.TabIndex = 34
        'TabPage1
        Me.TabPage1.Controls.Add(Me.GroupBox_書き換え)
        Me.TabPage1.Controls.Add(Me.Label_nul文字変換)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label_B_TOTAL)
        Me.TabPage1.Controls.Add(Me.Label_F_TOTAL)
        Me.TabPage1.Controls.Add(Me.Label_MBC7)
        Me.TabPage1.Controls.Add(Me.Label_BBLOCK7)
        Me.TabPage1.Controls.Add(Me.Label_FBLOCK7)
        Me.TabPage1.Controls.Add(Me.Label_MBC6)
        Me.TabPage1.Controls.Add(Me.Label_BBLOCK6)
        Me.TabPage1.Controls.Add(Me.Label_FBLOCK6)
        Me.TabPage1.Controls.Add(Me.Label_MBC5)
        Me.TabPage1.Controls.Add(Me.Label_BBLOCK5)
        Me.TabPage1.Controls.Add(Me.Label_FBLOCK5)
        Me.TabPage1.Controls.Add(Me.Label_MBC4)
        Me.TabPage1.Controls.Add(Me.Label_BBLOCK4)
        Me.TabPage1.Controls.Add(Me.Label_FBLOCK4)
        Me.TabPage1.Controls.Add(Me.Label_MBC3)
        Me.TabPage1.Controls.Add(Me.Label_BBLOCK3)
        Me.TabPage1.Controls.Add(Me.Label_FBLOCK3)
        Me.TabPage1.Controls.Add(Me.Label_MBC2)
        Me.TabPage1.Controls.Add(Me.Label_BBLOCK2)
        Me.TabPage1.Controls.Add(Me.Label_FBLOCK2)
        Me.TabPage1.Controls.Add(Me.Label_MBC1)
        Me.TabPage1.Controls.Add(Me.Label_BBLOCK1)
        Me.TabPage1.Controls.Add(Me.Label_FBLOCK1)
        Me.TabPage1.Controls.Add(Me.Label_TITLE7)
        Me.TabPage1.Controls.Add(Me.Label_TITLE6)
        Me.TabPage1.Controls.Add(Me.Label_TITLE5)
        Me.TabPage1.Controls.Add(Me.Label_TITLE4)
        Me.TabPage1.Controls.Add(Me.Label_TITLE3)
        Me.TabPage1.Controls.Add(Me.Label_TITLE2)
        Me.TabPage1.Controls.Add(Me.Label_TITLE1)
        Me.TabPage1.Controls.Add(Me.Label_TITLE0)
        Me.TabPage1.Controls.Add(Me.Label_MBC0)
        Me.TabPage1.Controls.Add(Me.Label_BBLOCK0)
        Me.TabPage1.Controls.Add(Me.Label_FBLOCK0)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(534, 225)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "書き換え"
        Me.TabPage1.UseVisualStyleBackColor = True
        'GroupBox_書き換え
        Me.GroupBox_書き換え.Controls.Add(Me.Button_CL0)
        Me.GroupBox_書き換え.Controls.Add(Me.Label1)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_ゲームリストプレビュー)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_index0)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_index1)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_全クリア)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_bitmap1)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_CL7)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_index2)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_CL6)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_bitmap2)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_CL5)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_index3)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_CL4)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_bitmap3)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_CL3)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_index4)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_CL2)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_bitmap4)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_CL1)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_index5)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_bitmap5)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_index6)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_bitmap6)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_index7)
        Me.GroupBox_書き換え.Controls.Add(Me.TextBox_bitmap7)
        Me.GroupBox_書き換え.Controls.Add(Me.Label10)
        Me.GroupBox_書き換え.Controls.Add(Me.Label17)
        Me.GroupBox_書き換え.Controls.Add(Me.Label3)
        Me.GroupBox_書き換え.Controls.Add(Me.Label4)
        Me.GroupBox_書き換え.Controls.Add(Me.Label5)
        Me.GroupBox_書き換え.Controls.Add(Me.Label6)
        Me.GroupBox_書き換え.Controls.Add(Me.Label7)
        Me.GroupBox_書き換え.Controls.Add(Me.Label8)
        Me.GroupBox_書き換え.Controls.Add(Me.Label9)
        Me.GroupBox_書き換え.Controls.Add(Me.Button_GBメモリ書換)
        Me.GroupBox_書き換え.Enabled = False
        Me.GroupBox_書き換え.Location = New System.Drawing.Point(6, 1)
        Me.GroupBox_書き換え.Name = "GroupBox_書き換え"
        Me.GroupBox_書き換え.Size = New System.Drawing.Size(522, 220)
        Me.GroupBox_書き換え.TabIndex = 36
        Me.GroupBox_書き換え.TabStop = False
        'Button_CL0
        Me.Button_CL0.Enabled = False
        Me.Button_CL0.Location = New System.Drawing.Point(464, 26)
        Me.Button_CL0.Name = "Button_CL0"
        Me.Button_CL0.Size = New System.Drawing.Size(50, 18)
        Me.Button_CL0.TabIndex = 12
        Me.Button_CL0.Text = "←CLR"
        Me.Button_CL0.UseVisualStyleBackColor = True
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(91, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "GB/GBC ROMファイル"
        'Button_ゲームリストプレビュー
        Me.Button_ゲームリストプレビュー.Location = New System.Drawing.Point(258, 192)
        Me.Button_ゲームリストプレビュー.Name = "Button_ゲームリストプレビュー"
        Me.Button_ゲームリストプレビュー.Size = New System.Drawing.Size(200, 23)
        Me.Button_ゲームリストプレビュー.TabIndex = 11
        Me.Button_ゲームリストプレビュー.Text = "ゲームリスト プレビュー"
        Me.Button_ゲームリストプレビュー.UseVisualStyleBackColor = True
        'TextBox_index0
        Me.TextBox_index0.AllowDrop = True
        Me.TextBox_index0.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_index0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_index0.Location = New System.Drawing.Point(52, 27)
        Me.TextBox_index0.Name = "TextBox_index0"
        Me.TextBox_index0.ReadOnly = True
        Me.TextBox_index0.Size = New System.Drawing.Size(200, 19)
        Me.TextBox_index0.TabIndex = 0
        'TextBox_index1
        Me.TextBox_index1.AllowDrop = True
        Me.TextBox_index1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_index1.Enabled = False
        Me.TextBox_index1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_index1.Location = New System.Drawing.Point(52, 47)
        Me.TextBox_index1.Name = "TextBox_index1"
        Me.TextBox_index1.ReadOnly = True
        Me.TextBox_index1.Size = New System.Drawing.Size(200, 19)
        Me.TextBox_index1.TabIndex = 0
        'Button_全クリア
        Me.Button_全クリア.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_全クリア.Location = New System.Drawing.Point(464, 191)
        Me.Button_全クリア.Name = "Button_全クリア"
        Me.Button_全クリア.Size = New System.Drawing.Size(50, 23)
        Me.Button_全クリア.TabIndex = 9
        Me.Button_全クリア.Text = "AC"
        Me.Button_全クリア.UseVisualStyleBackColor = True
        'TextBox_bitmap1
        Me.TextBox_bitmap1.AllowDrop = True
        Me.TextBox_bitmap1.Enabled = False
        Me.TextBox_bitmap1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_bitmap1.Location = New System.Drawing.Point(258, 47)
        Me.TextBox_bitmap1.MaxLength = 16
        Me.TextBox_bitmap1.Name = "TextBox_bitmap1"
        Me.TextBox_bitmap1.Size = New System.Drawing.Size(200, 19)
        Me.TextBox_bitmap1.TabIndex = 0
        'Button_CL7
        Me.Button_CL7.Enabled = False
        Me.Button_CL7.Location = New System.Drawing.Point(464, 166)
        Me.Button_CL7.Name = "Button_CL7"
        Me.Button_CL7.Size = New System.Drawing.Size(50, 18)
        Me.Button_CL7.TabIndex = 7
        Me.Button_CL7.Text = "←CLR"
        Me.Button_CL7.UseVisualStyleBackColor = True
        'TextBox_index2
        Me.TextBox_index2.AllowDrop = True
        Me.TextBox_index2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_index2.Enabled = False
        Me.TextBox_index2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_index2.Location = New System.Drawing.Point(52, 67)
        Me.TextBox_index2.Name = "TextBox_index2"
        Me.TextBox_index2.ReadOnly = True
        Me.TextBox_index2.Size = New System.Drawing.Size(200, 19)
        Me.TextBox_index2.TabIndex = 0
        'Button_CL6
        Me.Button_CL6.Enabled = False
        Me.Button_CL6.Location = New System.Drawing.Point(464, 146)
        Me.Button_CL6.Name = "Button_CL6"
        Me.Button_CL6.Size = New System.Drawing.Size(50, 18)
        Me.Button_CL6.TabIndex = 6
        Me.Button_CL6.Text = "←CLR"
        Me.Button_CL6.UseVisualStyleBackColor = True
        'TextBox_bitmap2
        Me.TextBox_bitmap2.AllowDrop = True
        Me.TextBox_bitmap2.Enabled = False
        Me.TextBox_bitmap2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_bitmap2.Location = New System.Drawing.Point(258, 67)
        Me.TextBox_bitmap2.MaxLength = 16
        Me.TextBox_bitmap2.Name = "TextBox_bitmap2"
        Me.TextBox_bitmap2.Size = New System.Drawing.Size(200, 19)
        Me.TextBox_bitmap2.TabIndex = 0
        'Button_CL5
        Me.Button_CL5.Enabled = False
        Me.Button_CL5.Location = New System.Drawing.Point(464, 126)
        Me.Button_CL5.Name = "Button_CL5"
        Me.Button_CL5.Size = New System.Drawing.Size(50, 18)
        Me.Button_CL5.TabIndex = 5
        Me.Button_CL5.Text = "←CLR"
        Me.Button_CL5.UseVisualStyleBackColor = True
        'TextBox_index3
        Me.TextBox_index3.AllowDrop = True
        Me.TextBox_index3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_index3.Enabled = False
        Me.TextBox_index3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_index3.Location = New System.Drawing.Point(52, 87)
        Me.TextBox_index3.Name = "TextBox_index3"
        Me.TextBox_index3.ReadOnly = True
        Me.TextBox_index3.Size = New System.Drawing.Size(200, 19)
        Me.TextBox_index3.TabIndex = 0
        'Button_CL4
        Me.Button_CL4.Enabled = False
        Me.Button_CL4.Location = New System.Drawing.Point(464, 106)
        Me.Button_CL4.Name = "Button_CL4"
        Me.Button_CL4.Size = New System.Drawing.Size(50, 18)
        Me.Button_CL4.TabIndex = 4
        Me.Button_CL4.Text = "←CLR"
        Me.Button_CL4.UseVisualStyleBackColor = True
        'TextBox_bitmap3
        Me.TextBox_bitmap3.AllowDrop = True
        Me.TextBox_bitmap3.Enabled = False
        Me.TextBox_bitmap3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_bitmap3.Location = New System.Drawing.Point(258, 87)
        Me.TextBox_bitmap3.MaxLength = 16
        Me.TextBox_bitmap3.Name = "TextBox_bitmap3"
        Me.TextBox_bitmap3.Size = New System.Drawing.Size(200, 19)
        Me.TextBox_bitmap3.TabIndex = 0
        'Button_CL3
        Me.Button_CL3.Enabled = False
        Me.Button_CL3.Location = New System.Drawing.Point(464, 86)
        Me.Button_CL3.Name = "Button_CL3"
        Me.Button_CL3.Size = New System.Drawing.Size(50, 18)
        Me.Button_CL3.TabIndex = 3
        Me.Button_CL3.Text = "←CLR"
        Me.Button_CL3.UseVisualStyleBackColor = True
        'TextBox_index4
        Me.TextBox_index4.AllowDrop = True
        Me.TextBox_index4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_index4.Enabled = False
        Me.TextBox_index4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_index4.Location = New System.Drawing.Point(52, 107)
        Me.TextBox_index4.Name = "TextBox_index4"
        Me.TextBox_index4.ReadOnly = True
        Me.TextBox_index4.Size = New System.Drawing.Size(200, 19)
        Me.TextBox_index4.TabIndex = 0
        'Button_CL2
        Me.Button_CL2.Enabled = False
        Me.Button_CL2.Location = New System.Drawing.Point(464, 66)
        Me.Button_CL2.Name = "Button_CL2"
        Me.Button_CL2.Size = New System.Drawing.Size(50, 18)
        Me.Button_CL2.TabIndex = 2
        Me.Button_CL2.Text = "←CLR"
        Me.Button_CL2.UseVisualStyleBackColor = True
        'TextBox_bitmap4
        Me.TextBox_bitmap4.AllowDrop = True
        Me.TextBox_bitmap4.Enabled = False
        Me.TextBox_bitmap4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_bitmap4.Location = New System.Drawing.Point(258, 107)
        Me.TextBox_bitmap4.MaxLength = 16
        Me.TextBox_bitmap4.Name = "TextBox_bitmap4"
        Me.TextBox_bitmap4.Size = New System.Drawing.Size(200, 19)
        Me.TextBox_bitmap4.TabIndex = 0
        'Button_CL1
        Me.Button_CL1.Enabled = False
        Me.Button_CL1.Location = New System.Drawing.Point(464, 46)
        Me.Button_CL1.Name = "Button_CL1"
        Me.Button_CL1.Size = New System.Drawing.Size(50, 18)
        Me.Button_CL1.TabIndex = 1
        Me.Button_CL1.Text = "←CLR"
        Me.Button_CL1.UseVisualStyleBackColor = True
        'TextBox_index5
        Me.TextBox_index5.AllowDrop = True
        Me.TextBox_index5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_index5.Enabled = False
        Me.TextBox_index5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_index5.Location = New System.Drawing.Point(52, 127)
        Me.TextBox_index5.Name = "TextBox_index5"
        Me.TextBox_index5.ReadOnly = True
        Me.TextBox_index5.Size = New System.Drawing.Size(200, 19)
        Me.TextBox_index5.TabIndex = 0
        'TextBox_bitmap5
        Me.TextBox_bitmap5.AllowDrop = True
        Me.TextBox_bitmap5.Enabled = False
        Me.TextBox_bitmap5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_bitmap5.Location = New System.Drawing.Point(258, 127)
        Me.TextBox_bitmap5.MaxLength = 16
        Me.TextBox_bitmap5.Name = "TextBox_bitmap5"
        Me.TextBox_bitmap5.Size = New System.Drawing.Size(200, 19)
        Me.TextBox_bitmap5.TabIndex = 0
        'TextBox_index6
        Me.TextBox_index6.AllowDrop = True
        Me.TextBox_index6.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_index6.Enabled = False
        Me.TextBox_index6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_index6.Location = New System.Drawing.Point(52, 147)
        Me.TextBox_index6.Name = "TextBox_index6"
        Me.TextBox_index6.ReadOnly = True
        Me.TextBox_index6.Size = New System.Drawing.Size(200, 19)
        Me.TextBox_index6.TabIndex = 0
        'TextBox_bitmap6
        Me.TextBox_bitmap6.AllowDrop = True
        Me.TextBox_bitmap6.Enabled = False
        Me.TextBox_bitmap6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_bitmap6.Location = New System.Drawing.Point(258, 147)
        Me.TextBox_bitmap6.MaxLength = 16
        Me.TextBox_bitmap6.Name = "TextBox_bitmap6"
        Me.TextBox_bitmap6.Size = New System.Drawing.Size(200, 19)
        Me.TextBox_bitmap6.TabIndex = 0
        'TextBox_index7
        Me.TextBox_index7.AllowDrop = True
        Me.TextBox_index7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox_index7.Enabled = False
        Me.TextBox_index7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_index7.Location = New System.Drawing.Point(52, 167)
        Me.TextBox_index7.Name = "TextBox_index7"
        Me.TextBox_index7.ReadOnly = True
        Me.TextBox_index7.Size = New System.Drawing.Size(200, 19)
        Me.TextBox_index7.TabIndex = 0
        'TextBox_bitmap7
        Me.TextBox_bitmap7.AllowDrop = True
        Me.TextBox_bitmap7.Enabled = False
        Me.TextBox_bitmap7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_bitmap7.Location = New System.Drawing.Point(258, 167)
        Me.TextBox_bitmap7.MaxLength = 16
        Me.TextBox_bitmap7.Name = "TextBox_bitmap7"
        Me.TextBox_bitmap7.Size = New System.Drawing.Size(200, 19)
        Me.TextBox_bitmap7.TabIndex = 0
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(269, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(179, 12)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "ゲームリスト タイトル(16文字)"
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 30)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 12)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "MENU/0"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(36, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "1"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(36, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "2"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(36, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(11, 12)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "3"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(36, 110)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 12)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "4"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(36, 130)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "5"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(36, 150)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(11, 12)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "6"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(36, 170)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 12)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "7"
        'Button_GBメモリ書換
        Me.Button_GBメモリ書換.Location = New System.Drawing.Point(52, 191)
        Me.Button_GBメモリ書換.Name = "Button_GBメモリ書換"
        Me.Button_GBメモリ書換.Size = New System.Drawing.Size(200, 23)
        Me.Button_GBメモリ書換.TabIndex = 8
        Me.Button_GBメモリ書換.Text = "GBメモリ 書き換え"
        Me.Button_GBメモリ書換.UseVisualStyleBackColor = True
        'Label_nul文字変換
        Me.Label_nul文字変換.AutoSize = True
        Me.Label_nul文字変換.Location = New System.Drawing.Point(6, 196)
        Me.Label_nul文字変換.Name = "Label_nul文字変換"
        Me.Label_nul文字変換.Size = New System.Drawing.Size(0, 12)
        Me.Label_nul文字変換.TabIndex = 10
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(680, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(59, 12)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "ROM TITLE"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(640, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(23, 12)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "MBC"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(587, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(47, 12)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "B BLOCK"
        'Label_B_TOTAL
        Me.Label_B_TOTAL.AutoSize = True
        Me.Label_B_TOTAL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_B_TOTAL.Location = New System.Drawing.Point(587, 198)
        Me.Label_B_TOTAL.Name = "Label_B_TOTAL"
        Me.Label_B_TOTAL.Size = New System.Drawing.Size(29, 12)
        Me.Label_B_TOTAL.TabIndex = 3
        Me.Label_B_TOTAL.Text = "0/16"
        'Label_F_TOTAL
        Me.Label_F_TOTAL.AutoSize = True
        Me.Label_F_TOTAL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_F_TOTAL.Location = New System.Drawing.Point(534, 198)
        Me.Label_F_TOTAL.Name = "Label_F_TOTAL"
        Me.Label_F_TOTAL.Size = New System.Drawing.Size(23, 12)
        Me.Label_F_TOTAL.TabIndex = 3
        Me.Label_F_TOTAL.Text = "0/8"
        'Label_MBC7
        Me.Label_MBC7.AutoSize = True
        Me.Label_MBC7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC7.Location = New System.Drawing.Point(640, 171)
        Me.Label_MBC7.Name = "Label_MBC7"
        Me.Label_MBC7.Size = New System.Drawing.Size(29, 12)
        Me.Label_MBC7.TabIndex = 3
        Me.Label_MBC7.Text = "----"
        'Label_BBLOCK7
        Me.Label_BBLOCK7.AutoSize = True
        Me.Label_BBLOCK7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_BBLOCK7.Location = New System.Drawing.Point(587, 171)
        Me.Label_BBLOCK7.Name = "Label_BBLOCK7"
        Me.Label_BBLOCK7.Size = New System.Drawing.Size(11, 12)
        Me.Label_BBLOCK7.TabIndex = 3
        Me.Label_BBLOCK7.Text = "-"
        'Label_FBLOCK7
        Me.Label_FBLOCK7.AutoSize = True
        Me.Label_FBLOCK7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_FBLOCK7.Location = New System.Drawing.Point(534, 171)
        Me.Label_FBLOCK7.Name = "Label_FBLOCK7"
        Me.Label_FBLOCK7.Size = New System.Drawing.Size(11, 12)
        Me.Label_FBLOCK7.TabIndex = 3
        Me.Label_FBLOCK7.Text = "-"
        'Label_MBC6
        Me.Label_MBC6.AutoSize = True
        Me.Label_MBC6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC6.Location = New System.Drawing.Point(640, 151)
        Me.Label_MBC6.Name = "Label_MBC6"
        Me.Label_MBC6.Size = New System.Drawing.Size(29, 12)
        Me.Label_MBC6.TabIndex = 3
        Me.Label_MBC6.Text = "----"
        'Label_BBLOCK6
        Me.Label_BBLOCK6.AutoSize = True
        Me.Label_BBLOCK6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_BBLOCK6.Location = New System.Drawing.Point(587, 151)
        Me.Label_BBLOCK6.Name = "Label_BBLOCK6"
        Me.Label_BBLOCK6.Size = New System.Drawing.Size(11, 12)
        Me.Label_BBLOCK6.TabIndex = 3
        Me.Label_BBLOCK6.Text = "-"
        'Label_FBLOCK6
        Me.Label_FBLOCK6.AutoSize = True
        Me.Label_FBLOCK6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_FBLOCK6.Location = New System.Drawing.Point(534, 151)
        Me.Label_FBLOCK6.Name = "Label_FBLOCK6"
        Me.Label_FBLOCK6.Size = New System.Drawing.Size(11, 12)
        Me.Label_FBLOCK6.TabIndex = 3
        Me.Label_FBLOCK6.Text = "-"
        'Label_MBC5
        Me.Label_MBC5.AutoSize = True
        Me.Label_MBC5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC5.Location = New System.Drawing.Point(640, 131)
        Me.Label_MBC5.Name = "Label_MBC5"
        Me.Label_MBC5.Size = New System.Drawing.Size(29, 12)
        Me.Label_MBC5.TabIndex = 3
        Me.Label_MBC5.Text = "----"
        'Label_BBLOCK5
        Me.Label_BBLOCK5.AutoSize = True
        Me.Label_BBLOCK5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_BBLOCK5.Location = New System.Drawing.Point(587, 131)
        Me.Label_BBLOCK5.Name = "Label_BBLOCK5"
        Me.Label_BBLOCK5.Size = New System.Drawing.Size(11, 12)
        Me.Label_BBLOCK5.TabIndex = 3
        Me.Label_BBLOCK5.Text = "-"
        'Label_FBLOCK5
        Me.Label_FBLOCK5.AutoSize = True
        Me.Label_FBLOCK5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_FBLOCK5.Location = New System.Drawing.Point(534, 131)
        Me.Label_FBLOCK5.Name = "Label_FBLOCK5"
        Me.Label_FBLOCK5.Size = New System.Drawing.Size(11, 12)
        Me.Label_FBLOCK5.TabIndex = 3
        Me.Label_FBLOCK5.Text = "-"
        'Label_MBC4
        Me.Label_MBC4.AutoSize = True
        Me.Label_MBC4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC4.Location = New System.Drawing.Point(640, 111)
        Me.Label_MBC4.Name = "Label_MBC4"
        Me.Label_MBC4.Size = New System.Drawing.Size(29, 12)
        Me.Label_MBC4.TabIndex = 3
        Me.Label_MBC4.Text = "----"
        'Label_BBLOCK4
        Me.Label_BBLOCK4.AutoSize = True
        Me.Label_BBLOCK4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_BBLOCK4.Location = New System.Drawing.Point(587, 111)
        Me.Label_BBLOCK4.Name = "Label_BBLOCK4"
        Me.Label_BBLOCK4.Size = New System.Drawing.Size(11, 12)
        Me.Label_BBLOCK4.TabIndex = 3
        Me.Label_BBLOCK4.Text = "-"
        'Label_FBLOCK4
        Me.Label_FBLOCK4.AutoSize = True
        Me.Label_FBLOCK4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_FBLOCK4.Location = New System.Drawing.Point(534, 111)
        Me.Label_FBLOCK4.Name = "Label_FBLOCK4"
        Me.Label_FBLOCK4.Size = New System.Drawing.Size(11, 12)
        Me.Label_FBLOCK4.TabIndex = 3
        Me.Label_FBLOCK4.Text = "-"
        'Label_MBC3
        Me.Label_MBC3.AutoSize = True
        Me.Label_MBC3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC3.Location = New System.Drawing.Point(640, 91)
        Me.Label_MBC3.Name = "Label_MBC3"
        Me.Label_MBC3.Size = New System.Drawing.Size(29, 12)
        Me.Label_MBC3.TabIndex = 3
        Me.Label_MBC3.Text = "----"
        'Label_BBLOCK3
        Me.Label_BBLOCK3.AutoSize = True
        Me.Label_BBLOCK3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_BBLOCK3.Location = New System.Drawing.Point(587, 91)
        Me.Label_BBLOCK3.Name = "Label_BBLOCK3"
        Me.Label_BBLOCK3.Size = New System.Drawing.Size(11, 12)
        Me.Label_BBLOCK3.TabIndex = 3
        Me.Label_BBLOCK3.Text = "-"
        'Label_FBLOCK3
        Me.Label_FBLOCK3.AutoSize = True
        Me.Label_FBLOCK3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_FBLOCK3.Location = New System.Drawing.Point(534, 91)
        Me.Label_FBLOCK3.Name = "Label_FBLOCK3"
        Me.Label_FBLOCK3.Size = New System.Drawing.Size(11, 12)
        Me.Label_FBLOCK3.TabIndex = 3
        Me.Label_FBLOCK3.Text = "-"
        'Label_MBC2
        Me.Label_MBC2.AutoSize = True
        Me.Label_MBC2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC2.Location = New System.Drawing.Point(640, 71)
        Me.Label_MBC2.Name = "Label_MBC2"
        Me.Label_MBC2.Size = New System.Drawing.Size(29, 12)
        Me.Label_MBC2.TabIndex = 3
        Me.Label_MBC2.Text = "----"
        'Label_BBLOCK2
        Me.Label_BBLOCK2.AutoSize = True
        Me.Label_BBLOCK2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_BBLOCK2.Location = New System.Drawing.Point(587, 71)
        Me.Label_BBLOCK2.Name = "Label_BBLOCK2"
        Me.Label_BBLOCK2.Size = New System.Drawing.Size(11, 12)
        Me.Label_BBLOCK2.TabIndex = 3
        Me.Label_BBLOCK2.Text = "-"
        'Label_FBLOCK2
        Me.Label_FBLOCK2.AutoSize = True
        Me.Label_FBLOCK2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_FBLOCK2.Location = New System.Drawing.Point(534, 71)
        Me.Label_FBLOCK2.Name = "Label_FBLOCK2"
        Me.Label_FBLOCK2.Size = New System.Drawing.Size(11, 12)
        Me.Label_FBLOCK2.TabIndex = 3
        Me.Label_FBLOCK2.Text = "-"
        'Label_MBC1
        Me.Label_MBC1.AutoSize = True
        Me.Label_MBC1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC1.Location = New System.Drawing.Point(640, 51)
        Me.Label_MBC1.Name = "Label_MBC1"
        Me.Label_MBC1.Size = New System.Drawing.Size(29, 12)
        Me.Label_MBC1.TabIndex = 3
        Me.Label_MBC1.Text = "----"
        'Label_BBLOCK1
        Me.Label_BBLOCK1.AutoSize = True
        Me.Label_BBLOCK1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_BBLOCK1.Location = New System.Drawing.Point(587, 51)
        Me.Label_BBLOCK1.Name = "Label_BBLOCK1"
        Me.Label_BBLOCK1.Size = New System.Drawing.Size(11, 12)
        Me.Label_BBLOCK1.TabIndex = 3
        Me.Label_BBLOCK1.Text = "-"
        'Label_FBLOCK1
        Me.Label_FBLOCK1.AutoSize = True
        Me.Label_FBLOCK1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_FBLOCK1.Location = New System.Drawing.Point(534, 51)
        Me.Label_FBLOCK1.Name = "Label_FBLOCK1"
        Me.Label_FBLOCK1.Size = New System.Drawing.Size(11, 12)
        Me.Label_FBLOCK1.TabIndex = 3
        Me.Label_FBLOCK1.Text = "-"
        'Label_TITLE7
        Me.Label_TITLE7.AutoSize = True
        Me.Label_TITLE7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TITLE7.Location = New System.Drawing.Point(680, 171)
        Me.Label_TITLE7.Name = "Label_TITLE7"
        Me.Label_TITLE7.Size = New System.Drawing.Size(101, 12)
        Me.Label_TITLE7.TabIndex = 3
        Me.Label_TITLE7.Text = "----------------"
        'Label_TITLE6
        Me.Label_TITLE6.AutoSize = True
        Me.Label_TITLE6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TITLE6.Location = New System.Drawing.Point(680, 151)
        Me.Label_TITLE6.Name = "Label_TITLE6"
        Me.Label_TITLE6.Size = New System.Drawing.Size(101, 12)
        Me.Label_TITLE6.TabIndex = 3
        Me.Label_TITLE6.Text = "----------------"
        'Label_TITLE5
        Me.Label_TITLE5.AutoSize = True
        Me.Label_TITLE5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TITLE5.Location = New System.Drawing.Point(680, 131)
        Me.Label_TITLE5.Name = "Label_TITLE5"
        Me.Label_TITLE5.Size = New System.Drawing.Size(101, 12)
        Me.Label_TITLE5.TabIndex = 3
        Me.Label_TITLE5.Text = "----------------"
        'Label_TITLE4
        Me.Label_TITLE4.AutoSize = True
        Me.Label_TITLE4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TITLE4.Location = New System.Drawing.Point(680, 111)
        Me.Label_TITLE4.Name = "Label_TITLE4"
        Me.Label_TITLE4.Size = New System.Drawing.Size(101, 12)
        Me.Label_TITLE4.TabIndex = 3
        Me.Label_TITLE4.Text = "----------------"
        'Label_TITLE3
        Me.Label_TITLE3.AutoSize = True
        Me.Label_TITLE3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TITLE3.Location = New System.Drawing.Point(680, 91)
        Me.Label_TITLE3.Name = "Label_TITLE3"
        Me.Label_TITLE3.Size = New System.Drawing.Size(101, 12)
        Me.Label_TITLE3.TabIndex = 3
        Me.Label_TITLE3.Text = "----------------"
        'Label_TITLE2
        Me.Label_TITLE2.AutoSize = True
        Me.Label_TITLE2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TITLE2.Location = New System.Drawing.Point(680, 71)
        Me.Label_TITLE2.Name = "Label_TITLE2"
        Me.Label_TITLE2.Size = New System.Drawing.Size(101, 12)
        Me.Label_TITLE2.TabIndex = 3
        Me.Label_TITLE2.Text = "----------------"
        'Label_TITLE1
        Me.Label_TITLE1.AutoSize = True
        Me.Label_TITLE1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TITLE1.Location = New System.Drawing.Point(680, 50)
        Me.Label_TITLE1.Name = "Label_TITLE1"
        Me.Label_TITLE1.Size = New System.Drawing.Size(101, 12)
        Me.Label_TITLE1.TabIndex = 3
        Me.Label_TITLE1.Text = "----------------"
        'Label_TITLE0
        Me.Label_TITLE0.AutoSize = True
        Me.Label_TITLE0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TITLE0.Location = New System.Drawing.Point(680, 31)
        Me.Label_TITLE0.Name = "Label_TITLE0"
        Me.Label_TITLE0.Size = New System.Drawing.Size(101, 12)
        Me.Label_TITLE0.TabIndex = 3
        Me.Label_TITLE0.Text = "----------------"
        'Label_MBC0
        Me.Label_MBC0.AutoSize = True
        Me.Label_MBC0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC0.Location = New System.Drawing.Point(640, 31)
        Me.Label_MBC0.Name = "Label_MBC0"
        Me.Label_MBC0.Size = New System.Drawing.Size(29, 12)
        Me.Label_MBC0.TabIndex = 3
        Me.Label_MBC0.Text = "----"
        'Label_BBLOCK0
        Me.Label_BBLOCK0.AutoSize = True
        Me.Label_BBLOCK0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_BBLOCK0.Location = New System.Drawing.Point(587, 31)
        Me.Label_BBLOCK0.Name = "Label_BBLOCK0"
        Me.Label_BBLOCK0.Size = New System.Drawing.Size(11, 12)
        Me.Label_BBLOCK0.TabIndex = 3
        Me.Label_BBLOCK0.Text = "-"
        'Label_FBLOCK0
        Me.Label_FBLOCK0.AutoSize = True
        Me.Label_FBLOCK0.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_FBLOCK0.Location = New System.Drawing.Point(534, 31)
        Me.Label_FBLOCK0.Name = "Label_FBLOCK0"
        Me.Label_FBLOCK0.Size = New System.Drawing.Size(11, 12)
        Me.Label_FBLOCK0.TabIndex = 3
        Me.Label_FBLOCK0.Text = "-"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(534, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "F BLOCK"
        'TabPage2
        Me.TabPage2.Controls.Add(Me.GroupBox_GBM)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(534, 225)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "GBM"
        Me.TabPage2.UseVisualStyleBackColor = True
        'GroupBox_GBM
        Me.GroupBox_GBM.Controls.Add(Me.Button_GBM_カートリッジ交換)
        Me.GroupBox_GBM.Controls.Add(Me.GroupBox_GBM_セーブ読書)
        Me.GroupBox_GBM.Controls.Add(Me.ListView_GBM_ROM情報)
        Me.GroupBox_GBM.Controls.Add(Me.Button_GBM_ROM情報取得)
        Me.GroupBox_GBM.Controls.Add(Me.GroupBox_GBM_ROM吸い出し)
        Me.GroupBox_GBM.Enabled = False
        Me.GroupBox_GBM.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox_GBM.Name = "GroupBox_GBM"
        Me.GroupBox_GBM.Size = New System.Drawing.Size(522, 219)
        Me.GroupBox_GBM.TabIndex = 8
        Me.GroupBox_GBM.TabStop = False
        'Button_GBM_カートリッジ交換
        Me.Button_GBM_カートリッジ交換.Enabled = False
        Me.Button_GBM_カートリッジ交換.Location = New System.Drawing.Point(6, 185)
        Me.Button_GBM_カートリッジ交換.Name = "Button_GBM_カートリッジ交換"
        Me.Button_GBM_カートリッジ交換.Size = New System.Drawing.Size(117, 23)
        Me.Button_GBM_カートリッジ交換.TabIndex = 8
        Me.Button_GBM_カートリッジ交換.Text = "カートリッジ交換"
        Me.Button_GBM_カートリッジ交換.UseVisualStyleBackColor = True
        'GroupBox_GBM_セーブ読書
        Me.GroupBox_GBM_セーブ読書.Controls.Add(Me.CheckBox_GBM_DUMP)
        Me.GroupBox_GBM_セーブ読書.Controls.Add(Me.CheckBox_GBM_保存)
        Me.GroupBox_GBM_セーブ読書.Controls.Add(Me.Label11)
        Me.GroupBox_GBM_セーブ読書.Controls.Add(Me.Button_GBM_セーブ読込)
        Me.GroupBox_GBM_セーブ読書.Controls.Add(Me.Label12)
        Me.GroupBox_GBM_セーブ読書.Controls.Add(Me.Button_GBM_セーブ書込)
        Me.GroupBox_GBM_セーブ読書.Controls.Add(Me.Label_GBM_W_CRC)
        Me.GroupBox_GBM_セーブ読書.Controls.Add(Me.Label_GBM_R_CRC)
        Me.GroupBox_GBM_セーブ読書.Enabled = False
        Me.GroupBox_GBM_セーブ読書.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_GBM_セーブ読書.Location = New System.Drawing.Point(267, 142)
        Me.GroupBox_GBM_セーブ読書.Name = "GroupBox_GBM_セーブ読書"
        Me.GroupBox_GBM_セーブ読書.Size = New System.Drawing.Size(249, 71)
        Me.GroupBox_GBM_セーブ読書.TabIndex = 7
        Me.GroupBox_GBM_セーブ読書.TabStop = False
        Me.GroupBox_GBM_セーブ読書.Text = "セーブデータ読書"
        'CheckBox_GBM_DUMP
        Me.CheckBox_GBM_DUMP.AutoSize = True
        Me.CheckBox_GBM_DUMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_GBM_DUMP.Location = New System.Drawing.Point(176, 26)
        Me.CheckBox_GBM_DUMP.Name = "CheckBox_GBM_DUMP"
        Me.CheckBox_GBM_DUMP.Size = New System.Drawing.Size(75, 16)
        Me.CheckBox_GBM_DUMP.TabIndex = 7
        Me.CheckBox_GBM_DUMP.Text = "ダンプ表示"
        Me.CheckBox_GBM_DUMP.UseVisualStyleBackColor = True
        'CheckBox_GBM_保存
        Me.CheckBox_GBM_保存.AutoSize = True
        Me.CheckBox_GBM_保存.Checked = True
        Me.CheckBox_GBM_保存.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_GBM_保存.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_GBM_保存.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_GBM_保存.Location = New System.Drawing.Point(176, 10)
        Me.CheckBox_GBM_保存.Name = "CheckBox_GBM_保存"
        Me.CheckBox_GBM_保存.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox_GBM_保存.TabIndex = 6
        Me.CheckBox_GBM_保存.Text = "保存"
        Me.CheckBox_GBM_保存.UseVisualStyleBackColor = True
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(3, 19)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 12)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "CRC32:"
        'Button_GBM_セーブ読込
        Me.Button_GBM_セーブ読込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_GBM_セーブ読込.Location = New System.Drawing.Point(95, 14)
        Me.Button_GBM_セーブ読込.Name = "Button_GBM_セーブ読込"
        Me.Button_GBM_セーブ読込.Size = New System.Drawing.Size(75, 23)
        Me.Button_GBM_セーブ読込.TabIndex = 3
        Me.Button_GBM_セーブ読込.Text = "[No.0] 読込"
        Me.Button_GBM_セーブ読込.UseVisualStyleBackColor = True
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(3, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 12)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "CRC32:"
        'Button_GBM_セーブ書込
        Me.Button_GBM_セーブ書込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_GBM_セーブ書込.Location = New System.Drawing.Point(95, 43)
        Me.Button_GBM_セーブ書込.Name = "Button_GBM_セーブ書込"
        Me.Button_GBM_セーブ書込.Size = New System.Drawing.Size(75, 23)
        Me.Button_GBM_セーブ書込.TabIndex = 4
        Me.Button_GBM_セーブ書込.Text = "[No.0] 書込"
        Me.Button_GBM_セーブ書込.UseVisualStyleBackColor = True
        'Label_GBM_W_CRC
        Me.Label_GBM_W_CRC.AutoSize = True
        Me.Label_GBM_W_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_GBM_W_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_GBM_W_CRC.Location = New System.Drawing.Point(42, 48)
        Me.Label_GBM_W_CRC.Name = "Label_GBM_W_CRC"
        Me.Label_GBM_W_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_GBM_W_CRC.TabIndex = 5
        Me.Label_GBM_W_CRC.Text = "--------"
        'Label_GBM_R_CRC
        Me.Label_GBM_R_CRC.AutoSize = True
        Me.Label_GBM_R_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_GBM_R_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_GBM_R_CRC.Location = New System.Drawing.Point(42, 19)
        Me.Label_GBM_R_CRC.Name = "Label_GBM_R_CRC"
        Me.Label_GBM_R_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_GBM_R_CRC.TabIndex = 5
        Me.Label_GBM_R_CRC.Text = "--------"
        'ListView_GBM_ROM情報
        Me.ListView_GBM_ROM情報.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_GBM_ROM情報.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader4, Me.ColumnHeader7})
        Me.ListView_GBM_ROM情報.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView_GBM_ROM情報.FullRowSelect = True
        Me.ListView_GBM_ROM情報.GridLines = True
        Me.ListView_GBM_ROM情報.HideSelection = False
        Me.ListView_GBM_ROM情報.Location = New System.Drawing.Point(6, 10)
        Me.ListView_GBM_ROM情報.MultiSelect = False
        Me.ListView_GBM_ROM情報.Name = "ListView_GBM_ROM情報"
        Me.ListView_GBM_ROM情報.Size = New System.Drawing.Size(510, 126)
        Me.ListView_GBM_ROM情報.TabIndex = 0
        Me.ListView_GBM_ROM情報.UseCompatibleStateImageBehavior = False
        Me.ListView_GBM_ROM情報.View = System.Windows.Forms.View.Details
        'ColumnHeader2
        Me.ColumnHeader2.Text = "No"
        Me.ColumnHeader2.Width = 24
        'ColumnHeader3
        Me.ColumnHeader3.Text = "タイトル"
        Me.ColumnHeader3.Width = 250
        'ColumnHeader5
        Me.ColumnHeader5.Text = "F Block"
        Me.ColumnHeader5.Width = 54
        'ColumnHeader6
        Me.ColumnHeader6.Text = "B Block"
        Me.ColumnHeader6.Width = 54
        'ColumnHeader4
        Me.ColumnHeader4.Text = "MBC"
        Me.ColumnHeader4.Width = 40
        'ColumnHeader7
        Me.ColumnHeader7.Text = "RAM"
        Me.ColumnHeader7.Width = 55
        'Button_GBM_ROM情報取得
        Me.Button_GBM_ROM情報取得.Location = New System.Drawing.Point(6, 156)
        Me.Button_GBM_ROM情報取得.Name = "Button_GBM_ROM情報取得"
        Me.Button_GBM_ROM情報取得.Size = New System.Drawing.Size(117, 23)
        Me.Button_GBM_ROM情報取得.TabIndex = 1
        Me.Button_GBM_ROM情報取得.Text = "ROM情報取得"
        Me.Button_GBM_ROM情報取得.UseVisualStyleBackColor = True
        'GroupBox_GBM_ROM吸い出し
        Me.GroupBox_GBM_ROM吸い出し.Controls.Add(Me.Button_GBM_ROM吸い出し)
        Me.GroupBox_GBM_ROM吸い出し.Enabled = False
        Me.GroupBox_GBM_ROM吸い出し.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_GBM_ROM吸い出し.Location = New System.Drawing.Point(129, 142)
        Me.GroupBox_GBM_ROM吸い出し.Name = "GroupBox_GBM_ROM吸い出し"
        Me.GroupBox_GBM_ROM吸い出し.Size = New System.Drawing.Size(132, 71)
        Me.GroupBox_GBM_ROM吸い出し.TabIndex = 6
        Me.GroupBox_GBM_ROM吸い出し.TabStop = False
        Me.GroupBox_GBM_ROM吸い出し.Text = "ROM吸い出し"
        'Button_GBM_ROM吸い出し
        Me.Button_GBM_ROM吸い出し.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_GBM_ROM吸い出し.Location = New System.Drawing.Point(31, 43)
        Me.Button_GBM_ROM吸い出し.Name = "Button_GBM_ROM吸い出し"
        Me.Button_GBM_ROM吸い出し.Size = New System.Drawing.Size(95, 23)
        Me.Button_GBM_ROM吸い出し.TabIndex = 2
        Me.Button_GBM_ROM吸い出し.Text = "[No.0] 吸い出し"
        Me.Button_GBM_ROM吸い出し.UseVisualStyleBackColor = True
        'TabPage7
        Me.TabPage7.Controls.Add(Me.GroupBox_MBC17)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(534, 225)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "MBC1/2/3/5/7 HuC1/3"
        Me.TabPage7.UseVisualStyleBackColor = True
        'GroupBox_MBC17
        Me.GroupBox_MBC17.Controls.Add(Me.GroupBox_MBC17_セーブ読書)
        Me.GroupBox_MBC17.Controls.Add(Me.GroupBox_MBC17_ROM吸い出し)
        Me.GroupBox_MBC17.Controls.Add(Me.GroupBox_MBC17_ROM情報)
        Me.GroupBox_MBC17.Enabled = False
        Me.GroupBox_MBC17.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox_MBC17.Name = "GroupBox_MBC17"
        Me.GroupBox_MBC17.Size = New System.Drawing.Size(522, 219)
        Me.GroupBox_MBC17.TabIndex = 0
        Me.GroupBox_MBC17.TabStop = False
        'GroupBox_MBC17_セーブ読書
        Me.GroupBox_MBC17_セーブ読書.Controls.Add(Me.CheckBox_MBC17_DUMP)
        Me.GroupBox_MBC17_セーブ読書.Controls.Add(Me.CheckBox_MBC17_保存)
        Me.GroupBox_MBC17_セーブ読書.Controls.Add(Me.Label51)
        Me.GroupBox_MBC17_セーブ読書.Controls.Add(Me.Label_MBC17_W_CRC)
        Me.GroupBox_MBC17_セーブ読書.Controls.Add(Me.Label_MBC17_R_CRC)
        Me.GroupBox_MBC17_セーブ読書.Controls.Add(Me.Label52)
        Me.GroupBox_MBC17_セーブ読書.Controls.Add(Me.Button_MBC17_セーブ書込)
        Me.GroupBox_MBC17_セーブ読書.Controls.Add(Me.Button_MBC17_セーブ読込)
        Me.GroupBox_MBC17_セーブ読書.Enabled = False
        Me.GroupBox_MBC17_セーブ読書.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_MBC17_セーブ読書.Location = New System.Drawing.Point(264, 101)
        Me.GroupBox_MBC17_セーブ読書.Name = "GroupBox_MBC17_セーブ読書"
        Me.GroupBox_MBC17_セーブ読書.Size = New System.Drawing.Size(252, 112)
        Me.GroupBox_MBC17_セーブ読書.TabIndex = 2
        Me.GroupBox_MBC17_セーブ読書.TabStop = False
        Me.GroupBox_MBC17_セーブ読書.Text = "セーブデータ読書"
        'CheckBox_MBC17_DUMP
        Me.CheckBox_MBC17_DUMP.AutoSize = True
        Me.CheckBox_MBC17_DUMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_MBC17_DUMP.Location = New System.Drawing.Point(171, 32)
        Me.CheckBox_MBC17_DUMP.Name = "CheckBox_MBC17_DUMP"
        Me.CheckBox_MBC17_DUMP.Size = New System.Drawing.Size(75, 16)
        Me.CheckBox_MBC17_DUMP.TabIndex = 19
        Me.CheckBox_MBC17_DUMP.Text = "ダンプ表示"
        Me.CheckBox_MBC17_DUMP.UseVisualStyleBackColor = True
        'CheckBox_MBC17_保存
        Me.CheckBox_MBC17_保存.AutoSize = True
        Me.CheckBox_MBC17_保存.Checked = True
        Me.CheckBox_MBC17_保存.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_MBC17_保存.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_MBC17_保存.Location = New System.Drawing.Point(117, 32)
        Me.CheckBox_MBC17_保存.Name = "CheckBox_MBC17_保存"
        Me.CheckBox_MBC17_保存.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox_MBC17_保存.TabIndex = 18
        Me.CheckBox_MBC17_保存.Text = "保存"
        Me.CheckBox_MBC17_保存.UseVisualStyleBackColor = True
        'Label51
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(33, 88)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(41, 12)
        Me.Label51.TabIndex = 16
        Me.Label51.Text = "CRC32:"
        'Label_MBC17_W_CRC
        Me.Label_MBC17_W_CRC.AutoSize = True
        Me.Label_MBC17_W_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC17_W_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MBC17_W_CRC.Location = New System.Drawing.Point(74, 88)
        Me.Label_MBC17_W_CRC.Name = "Label_MBC17_W_CRC"
        Me.Label_MBC17_W_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_MBC17_W_CRC.TabIndex = 17
        Me.Label_MBC17_W_CRC.Text = "--------"
        'Label_MBC17_R_CRC
        Me.Label_MBC17_R_CRC.AutoSize = True
        Me.Label_MBC17_R_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC17_R_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MBC17_R_CRC.Location = New System.Drawing.Point(74, 59)
        Me.Label_MBC17_R_CRC.Name = "Label_MBC17_R_CRC"
        Me.Label_MBC17_R_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_MBC17_R_CRC.TabIndex = 17
        Me.Label_MBC17_R_CRC.Text = "--------"
        'Label52
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(33, 59)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(41, 12)
        Me.Label52.TabIndex = 17
        Me.Label52.Text = "CRC32:"
        'Button_MBC17_セーブ書込
        Me.Button_MBC17_セーブ書込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MBC17_セーブ書込.Location = New System.Drawing.Point(129, 83)
        Me.Button_MBC17_セーブ書込.Name = "Button_MBC17_セーブ書込"
        Me.Button_MBC17_セーブ書込.Size = New System.Drawing.Size(117, 23)
        Me.Button_MBC17_セーブ書込.TabIndex = 15
        Me.Button_MBC17_セーブ書込.Text = "書込"
        Me.Button_MBC17_セーブ書込.UseVisualStyleBackColor = True
        'Button_MBC17_セーブ読込
        Me.Button_MBC17_セーブ読込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MBC17_セーブ読込.Location = New System.Drawing.Point(129, 54)
        Me.Button_MBC17_セーブ読込.Name = "Button_MBC17_セーブ読込"
        Me.Button_MBC17_セーブ読込.Size = New System.Drawing.Size(117, 23)
        Me.Button_MBC17_セーブ読込.TabIndex = 15
        Me.Button_MBC17_セーブ読込.Text = "読込"
        Me.Button_MBC17_セーブ読込.UseVisualStyleBackColor = True
        'GroupBox_MBC17_ROM吸い出し
        Me.GroupBox_MBC17_ROM吸い出し.Controls.Add(Me.GroupBox_特殊MBC1)
        Me.GroupBox_MBC17_ROM吸い出し.Controls.Add(Me.Button_MBC17_ROM吸い出し)
        Me.GroupBox_MBC17_ROM吸い出し.Enabled = False
        Me.GroupBox_MBC17_ROM吸い出し.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_MBC17_ROM吸い出し.Location = New System.Drawing.Point(6, 101)
        Me.GroupBox_MBC17_ROM吸い出し.Name = "GroupBox_MBC17_ROM吸い出し"
        Me.GroupBox_MBC17_ROM吸い出し.Size = New System.Drawing.Size(252, 112)
        Me.GroupBox_MBC17_ROM吸い出し.TabIndex = 1
        Me.GroupBox_MBC17_ROM吸い出し.TabStop = False
        Me.GroupBox_MBC17_ROM吸い出し.Text = "ROM吸い出し"
        'GroupBox_特殊MBC1
        Me.GroupBox_特殊MBC1.Controls.Add(Me.CheckBox_MBC1_44)
        Me.GroupBox_特殊MBC1.Controls.Add(Me.CheckBox_MBC1_2222)
        Me.GroupBox_特殊MBC1.Enabled = False
        Me.GroupBox_特殊MBC1.Location = New System.Drawing.Point(6, 18)
        Me.GroupBox_特殊MBC1.Name = "GroupBox_特殊MBC1"
        Me.GroupBox_特殊MBC1.Size = New System.Drawing.Size(214, 50)
        Me.GroupBox_特殊MBC1.TabIndex = 17
        Me.GroupBox_特殊MBC1.TabStop = False
        Me.GroupBox_特殊MBC1.Text = "特殊MBC1"
        'CheckBox_MBC1_44
        Me.CheckBox_MBC1_44.AutoSize = True
        Me.CheckBox_MBC1_44.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_MBC1_44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_MBC1_44.Location = New System.Drawing.Point(6, 14)
        Me.CheckBox_MBC1_44.Name = "CheckBox_MBC1_44"
        Me.CheckBox_MBC1_44.Size = New System.Drawing.Size(84, 16)
        Me.CheckBox_MBC1_44.TabIndex = 16
        Me.CheckBox_MBC1_44.Text = "[BANK:4-4]"
        Me.CheckBox_MBC1_44.UseVisualStyleBackColor = True
        'CheckBox_MBC1_2222
        Me.CheckBox_MBC1_2222.AutoSize = True
        Me.CheckBox_MBC1_2222.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CheckBox_MBC1_2222.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_MBC1_2222.Location = New System.Drawing.Point(6, 30)
        Me.CheckBox_MBC1_2222.Name = "CheckBox_MBC1_2222"
        Me.CheckBox_MBC1_2222.Size = New System.Drawing.Size(108, 16)
        Me.CheckBox_MBC1_2222.TabIndex = 16
        Me.CheckBox_MBC1_2222.Text = "[BANK:2-2-2-2]"
        Me.CheckBox_MBC1_2222.UseVisualStyleBackColor = True
        'Button_MBC17_ROM吸い出し
        Me.Button_MBC17_ROM吸い出し.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MBC17_ROM吸い出し.Location = New System.Drawing.Point(129, 83)
        Me.Button_MBC17_ROM吸い出し.Name = "Button_MBC17_ROM吸い出し"
        Me.Button_MBC17_ROM吸い出し.Size = New System.Drawing.Size(117, 23)
        Me.Button_MBC17_ROM吸い出し.TabIndex = 15
        Me.Button_MBC17_ROM吸い出し.Text = "吸い出し"
        Me.Button_MBC17_ROM吸い出し.UseVisualStyleBackColor = True
        'GroupBox_MBC17_ROM情報
        Me.GroupBox_MBC17_ROM情報.Controls.Add(Me.Button_MBC17_カートリッジ交換)
        Me.GroupBox_MBC17_ROM情報.Controls.Add(Me.Button_MBC17_ROM情報取得)
        Me.GroupBox_MBC17_ROM情報.Controls.Add(Me.Label_MBC17_RAMSIZE)
        Me.GroupBox_MBC17_ROM情報.Controls.Add(Me.Label_MBC17_ROMSIZE)
        Me.GroupBox_MBC17_ROM情報.Controls.Add(Me.Label_MBC17_CHIP)
        Me.GroupBox_MBC17_ROM情報.Controls.Add(Me.Label_MBC17_TITLE)
        Me.GroupBox_MBC17_ROM情報.Controls.Add(Me.Label33)
        Me.GroupBox_MBC17_ROM情報.Controls.Add(Me.Label40)
        Me.GroupBox_MBC17_ROM情報.Controls.Add(Me.Label41)
        Me.GroupBox_MBC17_ROM情報.Controls.Add(Me.Label42)
        Me.GroupBox_MBC17_ROM情報.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_MBC17_ROM情報.Location = New System.Drawing.Point(6, 15)
        Me.GroupBox_MBC17_ROM情報.Name = "GroupBox_MBC17_ROM情報"
        Me.GroupBox_MBC17_ROM情報.Size = New System.Drawing.Size(510, 80)
        Me.GroupBox_MBC17_ROM情報.TabIndex = 0
        Me.GroupBox_MBC17_ROM情報.TabStop = False
        Me.GroupBox_MBC17_ROM情報.Text = "ROM情報"
        'Button_MBC17_カートリッジ交換
        Me.Button_MBC17_カートリッジ交換.Enabled = False
        Me.Button_MBC17_カートリッジ交換.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MBC17_カートリッジ交換.Location = New System.Drawing.Point(264, 51)
        Me.Button_MBC17_カートリッジ交換.Name = "Button_MBC17_カートリッジ交換"
        Me.Button_MBC17_カートリッジ交換.Size = New System.Drawing.Size(117, 23)
        Me.Button_MBC17_カートリッジ交換.TabIndex = 15
        Me.Button_MBC17_カートリッジ交換.Text = "カートリッジ交換"
        Me.Button_MBC17_カートリッジ交換.UseVisualStyleBackColor = True
        'Button_MBC17_ROM情報取得
        Me.Button_MBC17_ROM情報取得.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MBC17_ROM情報取得.Location = New System.Drawing.Point(387, 51)
        Me.Button_MBC17_ROM情報取得.Name = "Button_MBC17_ROM情報取得"
        Me.Button_MBC17_ROM情報取得.Size = New System.Drawing.Size(117, 23)
        Me.Button_MBC17_ROM情報取得.TabIndex = 15
        Me.Button_MBC17_ROM情報取得.Text = "ROM情報取得"
        Me.Button_MBC17_ROM情報取得.UseVisualStyleBackColor = True
        'Label_MBC17_RAMSIZE
        Me.Label_MBC17_RAMSIZE.AutoSize = True
        Me.Label_MBC17_RAMSIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC17_RAMSIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MBC17_RAMSIZE.Location = New System.Drawing.Point(83, 63)
        Me.Label_MBC17_RAMSIZE.Name = "Label_MBC17_RAMSIZE"
        Me.Label_MBC17_RAMSIZE.Size = New System.Drawing.Size(11, 12)
        Me.Label_MBC17_RAMSIZE.TabIndex = 11
        Me.Label_MBC17_RAMSIZE.Text = "-"
        'Label_MBC17_ROMSIZE
        Me.Label_MBC17_ROMSIZE.AutoSize = True
        Me.Label_MBC17_ROMSIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC17_ROMSIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MBC17_ROMSIZE.Location = New System.Drawing.Point(83, 48)
        Me.Label_MBC17_ROMSIZE.Name = "Label_MBC17_ROMSIZE"
        Me.Label_MBC17_ROMSIZE.Size = New System.Drawing.Size(11, 12)
        Me.Label_MBC17_ROMSIZE.TabIndex = 11
        Me.Label_MBC17_ROMSIZE.Text = "-"
        'Label_MBC17_CHIP
        Me.Label_MBC17_CHIP.AutoSize = True
        Me.Label_MBC17_CHIP.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC17_CHIP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MBC17_CHIP.Location = New System.Drawing.Point(83, 33)
        Me.Label_MBC17_CHIP.Name = "Label_MBC17_CHIP"
        Me.Label_MBC17_CHIP.Size = New System.Drawing.Size(11, 12)
        Me.Label_MBC17_CHIP.TabIndex = 11
        Me.Label_MBC17_CHIP.Text = "-"
        'Label_MBC17_TITLE
        Me.Label_MBC17_TITLE.AutoSize = True
        Me.Label_MBC17_TITLE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC17_TITLE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MBC17_TITLE.Location = New System.Drawing.Point(83, 18)
        Me.Label_MBC17_TITLE.Name = "Label_MBC17_TITLE"
        Me.Label_MBC17_TITLE.Size = New System.Drawing.Size(11, 12)
        Me.Label_MBC17_TITLE.TabIndex = 11
        Me.Label_MBC17_TITLE.Text = "-"
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(6, 18)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(71, 12)
        Me.Label33.TabIndex = 11
        Me.Label33.Text = "ROM TITLE :"
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(6, 33)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(71, 12)
        Me.Label40.TabIndex = 12
        Me.Label40.Text = "CHIPS     :"
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(6, 48)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(71, 12)
        Me.Label41.TabIndex = 13
        Me.Label41.Text = "ROM SIZE  :"
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(6, 63)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(71, 12)
        Me.Label42.TabIndex = 14
        Me.Label42.Text = "SRAM SIZE :"
        'TabPage3
        Me.TabPage3.Controls.Add(Me.GroupBox_MMM01)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(534, 225)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "MMM01"
        Me.TabPage3.UseVisualStyleBackColor = True
        'GroupBox_MMM01
        Me.GroupBox_MMM01.Controls.Add(Me.GroupBox_MMM01_ROM情報)
        Me.GroupBox_MMM01.Controls.Add(Me.GroupBox_MMM01_ROM吸い出し)
        Me.GroupBox_MMM01.Controls.Add(Me.GroupBox_MMM01_セーブ読書)
        Me.GroupBox_MMM01.Enabled = False
        Me.GroupBox_MMM01.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox_MMM01.Name = "GroupBox_MMM01"
        Me.GroupBox_MMM01.Size = New System.Drawing.Size(522, 219)
        Me.GroupBox_MMM01.TabIndex = 2
        Me.GroupBox_MMM01.TabStop = False
        'GroupBox_MMM01_ROM情報
        Me.GroupBox_MMM01_ROM情報.Controls.Add(Me.Button_MMM01_カートリッジ交換)
        Me.GroupBox_MMM01_ROM情報.Controls.Add(Me.Button_MMM01_ROM情報取得)
        Me.GroupBox_MMM01_ROM情報.Controls.Add(Me.Label_MMM01_RAMSIZE)
        Me.GroupBox_MMM01_ROM情報.Controls.Add(Me.Label_MMM01_ROMSIZE)
        Me.GroupBox_MMM01_ROM情報.Controls.Add(Me.Label_MMM01_CHIP)
        Me.GroupBox_MMM01_ROM情報.Controls.Add(Me.Label_MMM01_TITLE)
        Me.GroupBox_MMM01_ROM情報.Controls.Add(Me.Label24)
        Me.GroupBox_MMM01_ROM情報.Controls.Add(Me.Label26)
        Me.GroupBox_MMM01_ROM情報.Controls.Add(Me.Label38)
        Me.GroupBox_MMM01_ROM情報.Controls.Add(Me.Label39)
        Me.GroupBox_MMM01_ROM情報.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_MMM01_ROM情報.Location = New System.Drawing.Point(6, 15)
        Me.GroupBox_MMM01_ROM情報.Name = "GroupBox_MMM01_ROM情報"
        Me.GroupBox_MMM01_ROM情報.Size = New System.Drawing.Size(510, 80)
        Me.GroupBox_MMM01_ROM情報.TabIndex = 0
        Me.GroupBox_MMM01_ROM情報.TabStop = False
        Me.GroupBox_MMM01_ROM情報.Text = "ROM情報"
        'Button_MMM01_カートリッジ交換
        Me.Button_MMM01_カートリッジ交換.Enabled = False
        Me.Button_MMM01_カートリッジ交換.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MMM01_カートリッジ交換.Location = New System.Drawing.Point(264, 51)
        Me.Button_MMM01_カートリッジ交換.Name = "Button_MMM01_カートリッジ交換"
        Me.Button_MMM01_カートリッジ交換.Size = New System.Drawing.Size(117, 23)
        Me.Button_MMM01_カートリッジ交換.TabIndex = 30
        Me.Button_MMM01_カートリッジ交換.Text = "カートリッジ交換"
        Me.Button_MMM01_カートリッジ交換.UseVisualStyleBackColor = True
        'Button_MMM01_ROM情報取得
        Me.Button_MMM01_ROM情報取得.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MMM01_ROM情報取得.Location = New System.Drawing.Point(387, 51)
        Me.Button_MMM01_ROM情報取得.Name = "Button_MMM01_ROM情報取得"
        Me.Button_MMM01_ROM情報取得.Size = New System.Drawing.Size(117, 23)
        Me.Button_MMM01_ROM情報取得.TabIndex = 1
        Me.Button_MMM01_ROM情報取得.Text = "ROM情報取得"
        Me.Button_MMM01_ROM情報取得.UseVisualStyleBackColor = True
        'Label_MMM01_RAMSIZE
        Me.Label_MMM01_RAMSIZE.AutoSize = True
        Me.Label_MMM01_RAMSIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MMM01_RAMSIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MMM01_RAMSIZE.Location = New System.Drawing.Point(83, 63)
        Me.Label_MMM01_RAMSIZE.Name = "Label_MMM01_RAMSIZE"
        Me.Label_MMM01_RAMSIZE.Size = New System.Drawing.Size(11, 12)
        Me.Label_MMM01_RAMSIZE.TabIndex = 8
        Me.Label_MMM01_RAMSIZE.Text = "-"
        'Label_MMM01_ROMSIZE
        Me.Label_MMM01_ROMSIZE.AutoSize = True
        Me.Label_MMM01_ROMSIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MMM01_ROMSIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MMM01_ROMSIZE.Location = New System.Drawing.Point(83, 48)
        Me.Label_MMM01_ROMSIZE.Name = "Label_MMM01_ROMSIZE"
        Me.Label_MMM01_ROMSIZE.Size = New System.Drawing.Size(11, 12)
        Me.Label_MMM01_ROMSIZE.TabIndex = 8
        Me.Label_MMM01_ROMSIZE.Text = "-"
        'Label_MMM01_CHIP
        Me.Label_MMM01_CHIP.AutoSize = True
        Me.Label_MMM01_CHIP.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MMM01_CHIP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MMM01_CHIP.Location = New System.Drawing.Point(83, 33)
        Me.Label_MMM01_CHIP.Name = "Label_MMM01_CHIP"
        Me.Label_MMM01_CHIP.Size = New System.Drawing.Size(11, 12)
        Me.Label_MMM01_CHIP.TabIndex = 8
        Me.Label_MMM01_CHIP.Text = "-"
        'Label_MMM01_TITLE
        Me.Label_MMM01_TITLE.AutoSize = True
        Me.Label_MMM01_TITLE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MMM01_TITLE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MMM01_TITLE.Location = New System.Drawing.Point(83, 18)
        Me.Label_MMM01_TITLE.Name = "Label_MMM01_TITLE"
        Me.Label_MMM01_TITLE.Size = New System.Drawing.Size(11, 12)
        Me.Label_MMM01_TITLE.TabIndex = 8
        Me.Label_MMM01_TITLE.Text = "-"
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(6, 18)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(71, 12)
        Me.Label24.TabIndex = 8
        Me.Label24.Text = "ROM TITLE :"
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(6, 33)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(71, 12)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "CHIPS     :"
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(6, 48)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(71, 12)
        Me.Label38.TabIndex = 9
        Me.Label38.Text = "ROM SIZE  :"
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(6, 63)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(71, 12)
        Me.Label39.TabIndex = 10
        Me.Label39.Text = "SRAM SIZE :"
        'GroupBox_MMM01_ROM吸い出し
        Me.GroupBox_MMM01_ROM吸い出し.Controls.Add(Me.GroupBox_MMM01_フォーマット)
        Me.GroupBox_MMM01_ROM吸い出し.Controls.Add(Me.Button_MMM01_ROM吸い出し)
        Me.GroupBox_MMM01_ROM吸い出し.Enabled = False
        Me.GroupBox_MMM01_ROM吸い出し.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_MMM01_ROM吸い出し.Location = New System.Drawing.Point(6, 101)
        Me.GroupBox_MMM01_ROM吸い出し.Name = "GroupBox_MMM01_ROM吸い出し"
        Me.GroupBox_MMM01_ROM吸い出し.Size = New System.Drawing.Size(252, 112)
        Me.GroupBox_MMM01_ROM吸い出し.TabIndex = 10
        Me.GroupBox_MMM01_ROM吸い出し.TabStop = False
        Me.GroupBox_MMM01_ROM吸い出し.Text = "ROM吸い出し"
        'GroupBox_MMM01_フォーマット
        Me.GroupBox_MMM01_フォーマット.Controls.Add(Me.RadioButton_HEAD_B)
        Me.GroupBox_MMM01_フォーマット.Controls.Add(Me.RadioButton_HEAD_F)
        Me.GroupBox_MMM01_フォーマット.Location = New System.Drawing.Point(6, 14)
        Me.GroupBox_MMM01_フォーマット.Name = "GroupBox_MMM01_フォーマット"
        Me.GroupBox_MMM01_フォーマット.Size = New System.Drawing.Size(240, 60)
        Me.GroupBox_MMM01_フォーマット.TabIndex = 11
        Me.GroupBox_MMM01_フォーマット.TabStop = False
        Me.GroupBox_MMM01_フォーマット.Text = "フォーマット"
        'RadioButton_HEAD_B
        Me.RadioButton_HEAD_B.AutoSize = True
        Me.RadioButton_HEAD_B.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_HEAD_B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton_HEAD_B.Location = New System.Drawing.Point(6, 36)
        Me.RadioButton_HEAD_B.Name = "RadioButton_HEAD_B"
        Me.RadioButton_HEAD_B.Size = New System.Drawing.Size(131, 16)
        Me.RadioButton_HEAD_B.TabIndex = 13
        Me.RadioButton_HEAD_B.Text = "ヘッダ後(GEST対応)"
        Me.RadioButton_HEAD_B.UseVisualStyleBackColor = True
        'RadioButton_HEAD_F
        Me.RadioButton_HEAD_F.AutoSize = True
        Me.RadioButton_HEAD_F.Checked = True
        Me.RadioButton_HEAD_F.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_HEAD_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton_HEAD_F.Location = New System.Drawing.Point(6, 14)
        Me.RadioButton_HEAD_F.Name = "RadioButton_HEAD_F"
        Me.RadioButton_HEAD_F.Size = New System.Drawing.Size(155, 16)
        Me.RadioButton_HEAD_F.TabIndex = 12
        Me.RadioButton_HEAD_F.TabStop = True
        Me.RadioButton_HEAD_F.Text = "ヘッダ前(bgb/KiGB対応)"
        Me.RadioButton_HEAD_F.UseVisualStyleBackColor = True
        'Button_MMM01_ROM吸い出し
        Me.Button_MMM01_ROM吸い出し.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MMM01_ROM吸い出し.Location = New System.Drawing.Point(129, 83)
        Me.Button_MMM01_ROM吸い出し.Name = "Button_MMM01_ROM吸い出し"
        Me.Button_MMM01_ROM吸い出し.Size = New System.Drawing.Size(117, 23)
        Me.Button_MMM01_ROM吸い出し.TabIndex = 14
        Me.Button_MMM01_ROM吸い出し.Text = "吸い出し"
        Me.Button_MMM01_ROM吸い出し.UseVisualStyleBackColor = True
        'GroupBox_MMM01_セーブ読書
        Me.GroupBox_MMM01_セーブ読書.Controls.Add(Me.CheckBox_MMM01_DUMP)
        Me.GroupBox_MMM01_セーブ読書.Controls.Add(Me.CheckBox_MMM01_保存)
        Me.GroupBox_MMM01_セーブ読書.Controls.Add(Me.Button_MMM01_セーブ書込)
        Me.GroupBox_MMM01_セーブ読書.Controls.Add(Me.Button_MMM01_セーブ読込)
        Me.GroupBox_MMM01_セーブ読書.Controls.Add(Me.Label19)
        Me.GroupBox_MMM01_セーブ読書.Controls.Add(Me.Label_MMM01_W_CRC)
        Me.GroupBox_MMM01_セーブ読書.Controls.Add(Me.Label_MMM01_R_CRC)
        Me.GroupBox_MMM01_セーブ読書.Controls.Add(Me.Label18)
        Me.GroupBox_MMM01_セーブ読書.Enabled = False
        Me.GroupBox_MMM01_セーブ読書.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_MMM01_セーブ読書.Location = New System.Drawing.Point(264, 101)
        Me.GroupBox_MMM01_セーブ読書.Name = "GroupBox_MMM01_セーブ読書"
        Me.GroupBox_MMM01_セーブ読書.Size = New System.Drawing.Size(252, 112)
        Me.GroupBox_MMM01_セーブ読書.TabIndex = 20
        Me.GroupBox_MMM01_セーブ読書.TabStop = False
        Me.GroupBox_MMM01_セーブ読書.Text = "セーブデータ読書"
        'CheckBox_MMM01_DUMP
        Me.CheckBox_MMM01_DUMP.AutoSize = True
        Me.CheckBox_MMM01_DUMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_MMM01_DUMP.Location = New System.Drawing.Point(171, 32)
        Me.CheckBox_MMM01_DUMP.Name = "CheckBox_MMM01_DUMP"
        Me.CheckBox_MMM01_DUMP.Size = New System.Drawing.Size(75, 16)
        Me.CheckBox_MMM01_DUMP.TabIndex = 22
        Me.CheckBox_MMM01_DUMP.Text = "ダンプ表示"
        Me.CheckBox_MMM01_DUMP.UseVisualStyleBackColor = True
        'CheckBox_MMM01_保存
        Me.CheckBox_MMM01_保存.AutoSize = True
        Me.CheckBox_MMM01_保存.Checked = True
        Me.CheckBox_MMM01_保存.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_MMM01_保存.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_MMM01_保存.Location = New System.Drawing.Point(117, 32)
        Me.CheckBox_MMM01_保存.Name = "CheckBox_MMM01_保存"
        Me.CheckBox_MMM01_保存.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox_MMM01_保存.TabIndex = 21
        Me.CheckBox_MMM01_保存.Text = "保存"
        Me.CheckBox_MMM01_保存.UseVisualStyleBackColor = True
        'Button_MMM01_セーブ書込
        Me.Button_MMM01_セーブ書込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MMM01_セーブ書込.Location = New System.Drawing.Point(129, 83)
        Me.Button_MMM01_セーブ書込.Name = "Button_MMM01_セーブ書込"
        Me.Button_MMM01_セーブ書込.Size = New System.Drawing.Size(117, 23)
        Me.Button_MMM01_セーブ書込.TabIndex = 24
        Me.Button_MMM01_セーブ書込.Text = "書込"
        Me.Button_MMM01_セーブ書込.UseVisualStyleBackColor = True
        'Button_MMM01_セーブ読込
        Me.Button_MMM01_セーブ読込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MMM01_セーブ読込.Location = New System.Drawing.Point(129, 54)
        Me.Button_MMM01_セーブ読込.Name = "Button_MMM01_セーブ読込"
        Me.Button_MMM01_セーブ読込.Size = New System.Drawing.Size(117, 23)
        Me.Button_MMM01_セーブ読込.TabIndex = 23
        Me.Button_MMM01_セーブ読込.Text = "読込"
        Me.Button_MMM01_セーブ読込.UseVisualStyleBackColor = True
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(33, 88)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 12)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "CRC32:"
        'Label_MMM01_W_CRC
        Me.Label_MMM01_W_CRC.AutoSize = True
        Me.Label_MMM01_W_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MMM01_W_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MMM01_W_CRC.Location = New System.Drawing.Point(74, 88)
        Me.Label_MMM01_W_CRC.Name = "Label_MMM01_W_CRC"
        Me.Label_MMM01_W_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_MMM01_W_CRC.TabIndex = 0
        Me.Label_MMM01_W_CRC.Text = "--------"
        'Label_MMM01_R_CRC
        Me.Label_MMM01_R_CRC.AutoSize = True
        Me.Label_MMM01_R_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MMM01_R_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MMM01_R_CRC.Location = New System.Drawing.Point(74, 59)
        Me.Label_MMM01_R_CRC.Name = "Label_MMM01_R_CRC"
        Me.Label_MMM01_R_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_MMM01_R_CRC.TabIndex = 0
        Me.Label_MMM01_R_CRC.Text = "--------"
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(33, 59)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 12)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "CRC32:"
        'TabPage4
        Me.TabPage4.Controls.Add(Me.GroupBox_MBC6)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(534, 225)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "MBC6"
        Me.TabPage4.UseVisualStyleBackColor = True
        'GroupBox_MBC6
        Me.GroupBox_MBC6.Controls.Add(Me.GroupBox_MBC6_ROM情報)
        Me.GroupBox_MBC6.Controls.Add(Me.GroupBox_MBC6_FLASH読書)
        Me.GroupBox_MBC6.Controls.Add(Me.GroupBox_MBC6_セーブ読書)
        Me.GroupBox_MBC6.Controls.Add(Me.GroupBox_MBC6_ROM吸い出し)
        Me.GroupBox_MBC6.Enabled = False
        Me.GroupBox_MBC6.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox_MBC6.Name = "GroupBox_MBC6"
        Me.GroupBox_MBC6.Size = New System.Drawing.Size(522, 219)
        Me.GroupBox_MBC6.TabIndex = 0
        Me.GroupBox_MBC6.TabStop = False
        'GroupBox_MBC6_ROM情報
        Me.GroupBox_MBC6_ROM情報.Controls.Add(Me.Button_MBC6_カートリッジ交換)
        Me.GroupBox_MBC6_ROM情報.Controls.Add(Me.Button_MBC6_ROM情報取得)
        Me.GroupBox_MBC6_ROM情報.Controls.Add(Me.Label25)
        Me.GroupBox_MBC6_ROM情報.Controls.Add(Me.Label_MBC6_FLASHSIZE)
        Me.GroupBox_MBC6_ROM情報.Controls.Add(Me.Label_MBC6_RAMSIZE)
        Me.GroupBox_MBC6_ROM情報.Controls.Add(Me.Label_MBC6_ROMSIZE)
        Me.GroupBox_MBC6_ROM情報.Controls.Add(Me.Label_MBC6_CHIP)
        Me.GroupBox_MBC6_ROM情報.Controls.Add(Me.Label_MBC6_TITLE)
        Me.GroupBox_MBC6_ROM情報.Controls.Add(Me.Label37)
        Me.GroupBox_MBC6_ROM情報.Controls.Add(Me.Label36)
        Me.GroupBox_MBC6_ROM情報.Controls.Add(Me.Label34)
        Me.GroupBox_MBC6_ROM情報.Controls.Add(Me.Label35)
        Me.GroupBox_MBC6_ROM情報.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_MBC6_ROM情報.Location = New System.Drawing.Point(6, 15)
        Me.GroupBox_MBC6_ROM情報.Name = "GroupBox_MBC6_ROM情報"
        Me.GroupBox_MBC6_ROM情報.Size = New System.Drawing.Size(252, 136)
        Me.GroupBox_MBC6_ROM情報.TabIndex = 8
        Me.GroupBox_MBC6_ROM情報.TabStop = False
        Me.GroupBox_MBC6_ROM情報.Text = "ROM情報"
        'Button_MBC6_カートリッジ交換
        Me.Button_MBC6_カートリッジ交換.Enabled = False
        Me.Button_MBC6_カートリッジ交換.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MBC6_カートリッジ交換.Location = New System.Drawing.Point(6, 107)
        Me.Button_MBC6_カートリッジ交換.Name = "Button_MBC6_カートリッジ交換"
        Me.Button_MBC6_カートリッジ交換.Size = New System.Drawing.Size(117, 23)
        Me.Button_MBC6_カートリッジ交換.TabIndex = 9
        Me.Button_MBC6_カートリッジ交換.Text = "カートリッジ交換"
        Me.Button_MBC6_カートリッジ交換.UseVisualStyleBackColor = True
        'Button_MBC6_ROM情報取得
        Me.Button_MBC6_ROM情報取得.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MBC6_ROM情報取得.Location = New System.Drawing.Point(129, 107)
        Me.Button_MBC6_ROM情報取得.Name = "Button_MBC6_ROM情報取得"
        Me.Button_MBC6_ROM情報取得.Size = New System.Drawing.Size(117, 23)
        Me.Button_MBC6_ROM情報取得.TabIndex = 8
        Me.Button_MBC6_ROM情報取得.Text = "ROM情報取得"
        Me.Button_MBC6_ROM情報取得.UseVisualStyleBackColor = True
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(6, 18)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(77, 12)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "ROM TITLE  :"
        'Label_MBC6_FLASHSIZE
        Me.Label_MBC6_FLASHSIZE.AutoSize = True
        Me.Label_MBC6_FLASHSIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC6_FLASHSIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MBC6_FLASHSIZE.Location = New System.Drawing.Point(89, 78)
        Me.Label_MBC6_FLASHSIZE.Name = "Label_MBC6_FLASHSIZE"
        Me.Label_MBC6_FLASHSIZE.Size = New System.Drawing.Size(11, 12)
        Me.Label_MBC6_FLASHSIZE.TabIndex = 7
        Me.Label_MBC6_FLASHSIZE.Text = "-"
        'Label_MBC6_RAMSIZE
        Me.Label_MBC6_RAMSIZE.AutoSize = True
        Me.Label_MBC6_RAMSIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC6_RAMSIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MBC6_RAMSIZE.Location = New System.Drawing.Point(89, 63)
        Me.Label_MBC6_RAMSIZE.Name = "Label_MBC6_RAMSIZE"
        Me.Label_MBC6_RAMSIZE.Size = New System.Drawing.Size(11, 12)
        Me.Label_MBC6_RAMSIZE.TabIndex = 7
        Me.Label_MBC6_RAMSIZE.Text = "-"
        'Label_MBC6_ROMSIZE
        Me.Label_MBC6_ROMSIZE.AutoSize = True
        Me.Label_MBC6_ROMSIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC6_ROMSIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MBC6_ROMSIZE.Location = New System.Drawing.Point(89, 48)
        Me.Label_MBC6_ROMSIZE.Name = "Label_MBC6_ROMSIZE"
        Me.Label_MBC6_ROMSIZE.Size = New System.Drawing.Size(11, 12)
        Me.Label_MBC6_ROMSIZE.TabIndex = 7
        Me.Label_MBC6_ROMSIZE.Text = "-"
        'Label_MBC6_CHIP
        Me.Label_MBC6_CHIP.AutoSize = True
        Me.Label_MBC6_CHIP.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC6_CHIP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MBC6_CHIP.Location = New System.Drawing.Point(89, 33)
        Me.Label_MBC6_CHIP.Name = "Label_MBC6_CHIP"
        Me.Label_MBC6_CHIP.Size = New System.Drawing.Size(11, 12)
        Me.Label_MBC6_CHIP.TabIndex = 7
        Me.Label_MBC6_CHIP.Text = "-"
        'Label_MBC6_TITLE
        Me.Label_MBC6_TITLE.AutoSize = True
        Me.Label_MBC6_TITLE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC6_TITLE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MBC6_TITLE.Location = New System.Drawing.Point(89, 18)
        Me.Label_MBC6_TITLE.Name = "Label_MBC6_TITLE"
        Me.Label_MBC6_TITLE.Size = New System.Drawing.Size(11, 12)
        Me.Label_MBC6_TITLE.TabIndex = 7
        Me.Label_MBC6_TITLE.Text = "-"
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(6, 33)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(77, 12)
        Me.Label37.TabIndex = 7
        Me.Label37.Text = "CHIPS      :"
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(6, 78)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(77, 12)
        Me.Label36.TabIndex = 7
        Me.Label36.Text = "FLASH SIZE :"
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(6, 48)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(77, 12)
        Me.Label34.TabIndex = 7
        Me.Label34.Text = "ROM SIZE   :"
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(6, 63)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(77, 12)
        Me.Label35.TabIndex = 7
        Me.Label35.Text = "SRAM SIZE  :"
        'GroupBox_MBC6_FLASH読書
        Me.GroupBox_MBC6_FLASH読書.Controls.Add(Me.Button_MBC6_FLASH読込)
        Me.GroupBox_MBC6_FLASH読書.Controls.Add(Me.Button_MBC6_FLASH書込)
        Me.GroupBox_MBC6_FLASH読書.Controls.Add(Me.Label23)
        Me.GroupBox_MBC6_FLASH読書.Controls.Add(Me.Label_MBC6_FLASH_W_CRC)
        Me.GroupBox_MBC6_FLASH読書.Controls.Add(Me.Label_MBC6_FLASH_R_CRC)
        Me.GroupBox_MBC6_FLASH読書.Controls.Add(Me.Label22)
        Me.GroupBox_MBC6_FLASH読書.Enabled = False
        Me.GroupBox_MBC6_FLASH読書.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_MBC6_FLASH読書.Location = New System.Drawing.Point(264, 124)
        Me.GroupBox_MBC6_FLASH読書.Name = "GroupBox_MBC6_FLASH読書"
        Me.GroupBox_MBC6_FLASH読書.Size = New System.Drawing.Size(252, 89)
        Me.GroupBox_MBC6_FLASH読書.TabIndex = 5
        Me.GroupBox_MBC6_FLASH読書.TabStop = False
        Me.GroupBox_MBC6_FLASH読書.Text = "追加データ読書 (FLASH)"
        'Button_MBC6_FLASH読込
        Me.Button_MBC6_FLASH読込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MBC6_FLASH読込.Location = New System.Drawing.Point(129, 31)
        Me.Button_MBC6_FLASH読込.Name = "Button_MBC6_FLASH読込"
        Me.Button_MBC6_FLASH読込.Size = New System.Drawing.Size(117, 23)
        Me.Button_MBC6_FLASH読込.TabIndex = 1
        Me.Button_MBC6_FLASH読込.Text = "読込"
        Me.Button_MBC6_FLASH読込.UseVisualStyleBackColor = True
        'Button_MBC6_FLASH書込
        Me.Button_MBC6_FLASH書込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MBC6_FLASH書込.Location = New System.Drawing.Point(129, 60)
        Me.Button_MBC6_FLASH書込.Name = "Button_MBC6_FLASH書込"
        Me.Button_MBC6_FLASH書込.Size = New System.Drawing.Size(117, 23)
        Me.Button_MBC6_FLASH書込.TabIndex = 0
        Me.Button_MBC6_FLASH書込.Text = "書込"
        Me.Button_MBC6_FLASH書込.UseVisualStyleBackColor = True
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(33, 65)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(41, 12)
        Me.Label23.TabIndex = 2
        Me.Label23.Text = "CRC32:"
        'Label_MBC6_FLASH_W_CRC
        Me.Label_MBC6_FLASH_W_CRC.AutoSize = True
        Me.Label_MBC6_FLASH_W_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC6_FLASH_W_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MBC6_FLASH_W_CRC.Location = New System.Drawing.Point(74, 65)
        Me.Label_MBC6_FLASH_W_CRC.Name = "Label_MBC6_FLASH_W_CRC"
        Me.Label_MBC6_FLASH_W_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_MBC6_FLASH_W_CRC.TabIndex = 2
        Me.Label_MBC6_FLASH_W_CRC.Text = "--------"
        'Label_MBC6_FLASH_R_CRC
        Me.Label_MBC6_FLASH_R_CRC.AutoSize = True
        Me.Label_MBC6_FLASH_R_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC6_FLASH_R_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MBC6_FLASH_R_CRC.Location = New System.Drawing.Point(74, 36)
        Me.Label_MBC6_FLASH_R_CRC.Name = "Label_MBC6_FLASH_R_CRC"
        Me.Label_MBC6_FLASH_R_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_MBC6_FLASH_R_CRC.TabIndex = 2
        Me.Label_MBC6_FLASH_R_CRC.Text = "--------"
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(33, 36)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(41, 12)
        Me.Label22.TabIndex = 2
        Me.Label22.Text = "CRC32:"
        'GroupBox_MBC6_セーブ読書
        Me.GroupBox_MBC6_セーブ読書.Controls.Add(Me.CheckBox_MBC6_DUMP)
        Me.GroupBox_MBC6_セーブ読書.Controls.Add(Me.CheckBox_MBC6_保存)
        Me.GroupBox_MBC6_セーブ読書.Controls.Add(Me.Button_MBC6_セーブ書込)
        Me.GroupBox_MBC6_セーブ読書.Controls.Add(Me.Button_MBC6_セーブ読込)
        Me.GroupBox_MBC6_セーブ読書.Controls.Add(Me.Label20)
        Me.GroupBox_MBC6_セーブ読書.Controls.Add(Me.Label_MBC6_W_CRC)
        Me.GroupBox_MBC6_セーブ読書.Controls.Add(Me.Label_MBC6_R_CRC)
        Me.GroupBox_MBC6_セーブ読書.Controls.Add(Me.Label21)
        Me.GroupBox_MBC6_セーブ読書.Enabled = False
        Me.GroupBox_MBC6_セーブ読書.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_MBC6_セーブ読書.Location = New System.Drawing.Point(264, 15)
        Me.GroupBox_MBC6_セーブ読書.Name = "GroupBox_MBC6_セーブ読書"
        Me.GroupBox_MBC6_セーブ読書.Size = New System.Drawing.Size(252, 103)
        Me.GroupBox_MBC6_セーブ読書.TabIndex = 4
        Me.GroupBox_MBC6_セーブ読書.TabStop = False
        Me.GroupBox_MBC6_セーブ読書.Text = "セーブデータ読書 (SRAM)"
        'CheckBox_MBC6_DUMP
        Me.CheckBox_MBC6_DUMP.AutoSize = True
        Me.CheckBox_MBC6_DUMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_MBC6_DUMP.Location = New System.Drawing.Point(171, 23)
        Me.CheckBox_MBC6_DUMP.Name = "CheckBox_MBC6_DUMP"
        Me.CheckBox_MBC6_DUMP.Size = New System.Drawing.Size(75, 16)
        Me.CheckBox_MBC6_DUMP.TabIndex = 6
        Me.CheckBox_MBC6_DUMP.Text = "ダンプ表示"
        Me.CheckBox_MBC6_DUMP.UseVisualStyleBackColor = True
        'CheckBox_MBC6_保存
        Me.CheckBox_MBC6_保存.AutoSize = True
        Me.CheckBox_MBC6_保存.Checked = True
        Me.CheckBox_MBC6_保存.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_MBC6_保存.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_MBC6_保存.Location = New System.Drawing.Point(117, 23)
        Me.CheckBox_MBC6_保存.Name = "CheckBox_MBC6_保存"
        Me.CheckBox_MBC6_保存.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox_MBC6_保存.TabIndex = 5
        Me.CheckBox_MBC6_保存.Text = "保存"
        Me.CheckBox_MBC6_保存.UseVisualStyleBackColor = True
        'Button_MBC6_セーブ書込
        Me.Button_MBC6_セーブ書込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MBC6_セーブ書込.Location = New System.Drawing.Point(129, 74)
        Me.Button_MBC6_セーブ書込.Name = "Button_MBC6_セーブ書込"
        Me.Button_MBC6_セーブ書込.Size = New System.Drawing.Size(117, 23)
        Me.Button_MBC6_セーブ書込.TabIndex = 4
        Me.Button_MBC6_セーブ書込.Text = "書込"
        Me.Button_MBC6_セーブ書込.UseVisualStyleBackColor = True
        'Button_MBC6_セーブ読込
        Me.Button_MBC6_セーブ読込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MBC6_セーブ読込.Location = New System.Drawing.Point(129, 45)
        Me.Button_MBC6_セーブ読込.Name = "Button_MBC6_セーブ読込"
        Me.Button_MBC6_セーブ読込.Size = New System.Drawing.Size(117, 23)
        Me.Button_MBC6_セーブ読込.TabIndex = 3
        Me.Button_MBC6_セーブ読込.Text = "読込"
        Me.Button_MBC6_セーブ読込.UseVisualStyleBackColor = True
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(33, 79)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 12)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "CRC32:"
        'Label_MBC6_W_CRC
        Me.Label_MBC6_W_CRC.AutoSize = True
        Me.Label_MBC6_W_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC6_W_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MBC6_W_CRC.Location = New System.Drawing.Point(74, 79)
        Me.Label_MBC6_W_CRC.Name = "Label_MBC6_W_CRC"
        Me.Label_MBC6_W_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_MBC6_W_CRC.TabIndex = 2
        Me.Label_MBC6_W_CRC.Text = "--------"
        'Label_MBC6_R_CRC
        Me.Label_MBC6_R_CRC.AutoSize = True
        Me.Label_MBC6_R_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_MBC6_R_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_MBC6_R_CRC.Location = New System.Drawing.Point(74, 50)
        Me.Label_MBC6_R_CRC.Name = "Label_MBC6_R_CRC"
        Me.Label_MBC6_R_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_MBC6_R_CRC.TabIndex = 2
        Me.Label_MBC6_R_CRC.Text = "--------"
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(33, 50)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 12)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "CRC32:"
        'GroupBox_MBC6_ROM吸い出し
        Me.GroupBox_MBC6_ROM吸い出し.Controls.Add(Me.Button_MBC6_ROM吸い出し)
        Me.GroupBox_MBC6_ROM吸い出し.Enabled = False
        Me.GroupBox_MBC6_ROM吸い出し.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_MBC6_ROM吸い出し.Location = New System.Drawing.Point(6, 157)
        Me.GroupBox_MBC6_ROM吸い出し.Name = "GroupBox_MBC6_ROM吸い出し"
        Me.GroupBox_MBC6_ROM吸い出し.Size = New System.Drawing.Size(252, 56)
        Me.GroupBox_MBC6_ROM吸い出し.TabIndex = 3
        Me.GroupBox_MBC6_ROM吸い出し.TabStop = False
        Me.GroupBox_MBC6_ROM吸い出し.Text = "ROM吸い出し (ROM)"
        'Button_MBC6_ROM吸い出し
        Me.Button_MBC6_ROM吸い出し.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_MBC6_ROM吸い出し.Location = New System.Drawing.Point(129, 27)
        Me.Button_MBC6_ROM吸い出し.Name = "Button_MBC6_ROM吸い出し"
        Me.Button_MBC6_ROM吸い出し.Size = New System.Drawing.Size(117, 23)
        Me.Button_MBC6_ROM吸い出し.TabIndex = 0
        Me.Button_MBC6_ROM吸い出し.Text = "吸い出し"
        Me.Button_MBC6_ROM吸い出し.UseVisualStyleBackColor = True
        'TabPage5
        Me.TabPage5.Controls.Add(Me.GroupBox_TAMA5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(534, 225)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "TAMA5"
        Me.TabPage5.UseVisualStyleBackColor = True
        'GroupBox_TAMA5
        Me.GroupBox_TAMA5.Controls.Add(Me.GroupBox_TAMA5_セーブ読書)
        Me.GroupBox_TAMA5.Controls.Add(Me.GroupBox_TAMA5_ROM吸い出し)
        Me.GroupBox_TAMA5.Controls.Add(Me.GroupBox_TAMA5_ROM情報)
        Me.GroupBox_TAMA5.Enabled = False
        Me.GroupBox_TAMA5.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox_TAMA5.Name = "GroupBox_TAMA5"
        Me.GroupBox_TAMA5.Size = New System.Drawing.Size(522, 219)
        Me.GroupBox_TAMA5.TabIndex = 1
        Me.GroupBox_TAMA5.TabStop = False
        'GroupBox_TAMA5_セーブ読書
        Me.GroupBox_TAMA5_セーブ読書.Controls.Add(Me.CheckBox_TAMA5_DUMP)
        Me.GroupBox_TAMA5_セーブ読書.Controls.Add(Me.CheckBox_TAMA5_保存)
        Me.GroupBox_TAMA5_セーブ読書.Controls.Add(Me.Label31)
        Me.GroupBox_TAMA5_セーブ読書.Controls.Add(Me.Label_TAMA5_W_CRC)
        Me.GroupBox_TAMA5_セーブ読書.Controls.Add(Me.Label_TAMA5_R_CRC)
        Me.GroupBox_TAMA5_セーブ読書.Controls.Add(Me.Label32)
        Me.GroupBox_TAMA5_セーブ読書.Controls.Add(Me.Button_TAMA5_セーブ読込)
        Me.GroupBox_TAMA5_セーブ読書.Controls.Add(Me.Button_TAMA5_セーブ書込)
        Me.GroupBox_TAMA5_セーブ読書.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_TAMA5_セーブ読書.Location = New System.Drawing.Point(264, 101)
        Me.GroupBox_TAMA5_セーブ読書.Name = "GroupBox_TAMA5_セーブ読書"
        Me.GroupBox_TAMA5_セーブ読書.Size = New System.Drawing.Size(252, 112)
        Me.GroupBox_TAMA5_セーブ読書.TabIndex = 1
        Me.GroupBox_TAMA5_セーブ読書.TabStop = False
        Me.GroupBox_TAMA5_セーブ読書.Text = "セーブデータ読書"
        'CheckBox_TAMA5_DUMP
        Me.CheckBox_TAMA5_DUMP.AutoSize = True
        Me.CheckBox_TAMA5_DUMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_TAMA5_DUMP.Location = New System.Drawing.Point(171, 32)
        Me.CheckBox_TAMA5_DUMP.Name = "CheckBox_TAMA5_DUMP"
        Me.CheckBox_TAMA5_DUMP.Size = New System.Drawing.Size(75, 16)
        Me.CheckBox_TAMA5_DUMP.TabIndex = 18
        Me.CheckBox_TAMA5_DUMP.Text = "ダンプ表示"
        Me.CheckBox_TAMA5_DUMP.UseVisualStyleBackColor = True
        'CheckBox_TAMA5_保存
        Me.CheckBox_TAMA5_保存.AutoSize = True
        Me.CheckBox_TAMA5_保存.Checked = True
        Me.CheckBox_TAMA5_保存.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_TAMA5_保存.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_TAMA5_保存.Location = New System.Drawing.Point(117, 32)
        Me.CheckBox_TAMA5_保存.Name = "CheckBox_TAMA5_保存"
        Me.CheckBox_TAMA5_保存.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox_TAMA5_保存.TabIndex = 18
        Me.CheckBox_TAMA5_保存.Text = "保存"
        Me.CheckBox_TAMA5_保存.UseVisualStyleBackColor = True
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(33, 88)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(41, 12)
        Me.Label31.TabIndex = 16
        Me.Label31.Text = "CRC32:"
        'Label_TAMA5_W_CRC
        Me.Label_TAMA5_W_CRC.AutoSize = True
        Me.Label_TAMA5_W_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TAMA5_W_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_TAMA5_W_CRC.Location = New System.Drawing.Point(74, 88)
        Me.Label_TAMA5_W_CRC.Name = "Label_TAMA5_W_CRC"
        Me.Label_TAMA5_W_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_TAMA5_W_CRC.TabIndex = 17
        Me.Label_TAMA5_W_CRC.Text = "--------"
        'Label_TAMA5_R_CRC
        Me.Label_TAMA5_R_CRC.AutoSize = True
        Me.Label_TAMA5_R_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TAMA5_R_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_TAMA5_R_CRC.Location = New System.Drawing.Point(74, 59)
        Me.Label_TAMA5_R_CRC.Name = "Label_TAMA5_R_CRC"
        Me.Label_TAMA5_R_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_TAMA5_R_CRC.TabIndex = 17
        Me.Label_TAMA5_R_CRC.Text = "--------"
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(33, 59)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(41, 12)
        Me.Label32.TabIndex = 17
        Me.Label32.Text = "CRC32:"
        'Button_TAMA5_セーブ読込
        Me.Button_TAMA5_セーブ読込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_TAMA5_セーブ読込.Location = New System.Drawing.Point(129, 54)
        Me.Button_TAMA5_セーブ読込.Name = "Button_TAMA5_セーブ読込"
        Me.Button_TAMA5_セーブ読込.Size = New System.Drawing.Size(117, 23)
        Me.Button_TAMA5_セーブ読込.TabIndex = 15
        Me.Button_TAMA5_セーブ読込.Text = "読込"
        Me.Button_TAMA5_セーブ読込.UseVisualStyleBackColor = True
        'Button_TAMA5_セーブ書込
        Me.Button_TAMA5_セーブ書込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_TAMA5_セーブ書込.Location = New System.Drawing.Point(129, 83)
        Me.Button_TAMA5_セーブ書込.Name = "Button_TAMA5_セーブ書込"
        Me.Button_TAMA5_セーブ書込.Size = New System.Drawing.Size(117, 23)
        Me.Button_TAMA5_セーブ書込.TabIndex = 15
        Me.Button_TAMA5_セーブ書込.Text = "書込"
        Me.Button_TAMA5_セーブ書込.UseVisualStyleBackColor = True
        'GroupBox_TAMA5_ROM吸い出し
        Me.GroupBox_TAMA5_ROM吸い出し.Controls.Add(Me.Button_TAMA5_ROM吸い出し)
        Me.GroupBox_TAMA5_ROM吸い出し.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_TAMA5_ROM吸い出し.Location = New System.Drawing.Point(6, 101)
        Me.GroupBox_TAMA5_ROM吸い出し.Name = "GroupBox_TAMA5_ROM吸い出し"
        Me.GroupBox_TAMA5_ROM吸い出し.Size = New System.Drawing.Size(252, 112)
        Me.GroupBox_TAMA5_ROM吸い出し.TabIndex = 1
        Me.GroupBox_TAMA5_ROM吸い出し.TabStop = False
        Me.GroupBox_TAMA5_ROM吸い出し.Text = "ROM吸い出し"
        'Button_TAMA5_ROM吸い出し
        Me.Button_TAMA5_ROM吸い出し.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_TAMA5_ROM吸い出し.Location = New System.Drawing.Point(129, 83)
        Me.Button_TAMA5_ROM吸い出し.Name = "Button_TAMA5_ROM吸い出し"
        Me.Button_TAMA5_ROM吸い出し.Size = New System.Drawing.Size(117, 23)
        Me.Button_TAMA5_ROM吸い出し.TabIndex = 15
        Me.Button_TAMA5_ROM吸い出し.Text = "吸い出し"
        Me.Button_TAMA5_ROM吸い出し.UseVisualStyleBackColor = True
        'GroupBox_TAMA5_ROM情報
        Me.GroupBox_TAMA5_ROM情報.Controls.Add(Me.Button_TAMA5_カートリッジ交換)
        Me.GroupBox_TAMA5_ROM情報.Controls.Add(Me.Button_TAMA5_ROM情報取得)
        Me.GroupBox_TAMA5_ROM情報.Controls.Add(Me.Label27)
        Me.GroupBox_TAMA5_ROM情報.Controls.Add(Me.Label28)
        Me.GroupBox_TAMA5_ROM情報.Controls.Add(Me.Label_TAMA5_RAMSIZE)
        Me.GroupBox_TAMA5_ROM情報.Controls.Add(Me.Label_TAMA5_ROMSIZE)
        Me.GroupBox_TAMA5_ROM情報.Controls.Add(Me.Label_TAMA5_CHIP)
        Me.GroupBox_TAMA5_ROM情報.Controls.Add(Me.Label_TAMA5_TITLE)
        Me.GroupBox_TAMA5_ROM情報.Controls.Add(Me.Label29)
        Me.GroupBox_TAMA5_ROM情報.Controls.Add(Me.Label30)
        Me.GroupBox_TAMA5_ROM情報.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_TAMA5_ROM情報.Location = New System.Drawing.Point(6, 15)
        Me.GroupBox_TAMA5_ROM情報.Name = "GroupBox_TAMA5_ROM情報"
        Me.GroupBox_TAMA5_ROM情報.Size = New System.Drawing.Size(510, 80)
        Me.GroupBox_TAMA5_ROM情報.TabIndex = 0
        Me.GroupBox_TAMA5_ROM情報.TabStop = False
        Me.GroupBox_TAMA5_ROM情報.Text = "ROM情報"
        'Button_TAMA5_カートリッジ交換
        Me.Button_TAMA5_カートリッジ交換.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_TAMA5_カートリッジ交換.Location = New System.Drawing.Point(264, 51)
        Me.Button_TAMA5_カートリッジ交換.Name = "Button_TAMA5_カートリッジ交換"
        Me.Button_TAMA5_カートリッジ交換.Size = New System.Drawing.Size(117, 23)
        Me.Button_TAMA5_カートリッジ交換.TabIndex = 15
        Me.Button_TAMA5_カートリッジ交換.Text = "カートリッジ交換"
        Me.Button_TAMA5_カートリッジ交換.UseVisualStyleBackColor = True
        'Button_TAMA5_ROM情報取得
        Me.Button_TAMA5_ROM情報取得.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_TAMA5_ROM情報取得.Location = New System.Drawing.Point(387, 51)
        Me.Button_TAMA5_ROM情報取得.Name = "Button_TAMA5_ROM情報取得"
        Me.Button_TAMA5_ROM情報取得.Size = New System.Drawing.Size(117, 23)
        Me.Button_TAMA5_ROM情報取得.TabIndex = 15
        Me.Button_TAMA5_ROM情報取得.Text = "ROM情報取得"
        Me.Button_TAMA5_ROM情報取得.UseVisualStyleBackColor = True
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(6, 18)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(71, 12)
        Me.Label27.TabIndex = 11
        Me.Label27.Text = "ROM TITLE :"
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(6, 33)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(71, 12)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "CHIPS     :"
        'Label_TAMA5_RAMSIZE
        Me.Label_TAMA5_RAMSIZE.AutoSize = True
        Me.Label_TAMA5_RAMSIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TAMA5_RAMSIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_TAMA5_RAMSIZE.Location = New System.Drawing.Point(83, 63)
        Me.Label_TAMA5_RAMSIZE.Name = "Label_TAMA5_RAMSIZE"
        Me.Label_TAMA5_RAMSIZE.Size = New System.Drawing.Size(11, 12)
        Me.Label_TAMA5_RAMSIZE.TabIndex = 17
        Me.Label_TAMA5_RAMSIZE.Text = "-"
        'Label_TAMA5_ROMSIZE
        Me.Label_TAMA5_ROMSIZE.AutoSize = True
        Me.Label_TAMA5_ROMSIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TAMA5_ROMSIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_TAMA5_ROMSIZE.Location = New System.Drawing.Point(83, 48)
        Me.Label_TAMA5_ROMSIZE.Name = "Label_TAMA5_ROMSIZE"
        Me.Label_TAMA5_ROMSIZE.Size = New System.Drawing.Size(11, 12)
        Me.Label_TAMA5_ROMSIZE.TabIndex = 17
        Me.Label_TAMA5_ROMSIZE.Text = "-"
        'Label_TAMA5_CHIP
        Me.Label_TAMA5_CHIP.AutoSize = True
        Me.Label_TAMA5_CHIP.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TAMA5_CHIP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_TAMA5_CHIP.Location = New System.Drawing.Point(83, 33)
        Me.Label_TAMA5_CHIP.Name = "Label_TAMA5_CHIP"
        Me.Label_TAMA5_CHIP.Size = New System.Drawing.Size(11, 12)
        Me.Label_TAMA5_CHIP.TabIndex = 17
        Me.Label_TAMA5_CHIP.Text = "-"
        'Label_TAMA5_TITLE
        Me.Label_TAMA5_TITLE.AutoSize = True
        Me.Label_TAMA5_TITLE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_TAMA5_TITLE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_TAMA5_TITLE.Location = New System.Drawing.Point(83, 18)
        Me.Label_TAMA5_TITLE.Name = "Label_TAMA5_TITLE"
        Me.Label_TAMA5_TITLE.Size = New System.Drawing.Size(41, 12)
        Me.Label_TAMA5_TITLE.TabIndex = 17
        Me.Label_TAMA5_TITLE.Text = "未対応"
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(6, 48)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(71, 12)
        Me.Label29.TabIndex = 13
        Me.Label29.Text = "ROM SIZE  :"
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(6, 63)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(71, 12)
        Me.Label30.TabIndex = 14
        Me.Label30.Text = "SRAM SIZE :"
        'TabPage6
        Me.TabPage6.Controls.Add(Me.GroupBox_MAC_GBD)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(534, 225)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "MAC-GBD"
        Me.TabPage6.UseVisualStyleBackColor = True
        'GroupBox_MAC_GBD
        Me.GroupBox_MAC_GBD.Controls.Add(Me.GroupBox_GBD_セーブ読書)
        Me.GroupBox_MAC_GBD.Controls.Add(Me.GroupBox_GBD_ROM吸い出し)
        Me.GroupBox_MAC_GBD.Controls.Add(Me.GroupBox_GBD_ROM情報)
        Me.GroupBox_MAC_GBD.Enabled = False
        Me.GroupBox_MAC_GBD.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox_MAC_GBD.Name = "GroupBox_MAC_GBD"
        Me.GroupBox_MAC_GBD.Size = New System.Drawing.Size(522, 219)
        Me.GroupBox_MAC_GBD.TabIndex = 2
        Me.GroupBox_MAC_GBD.TabStop = False
        'GroupBox_GBD_セーブ読書
        Me.GroupBox_GBD_セーブ読書.Controls.Add(Me.CheckBox_GBD_DUMP)
        Me.GroupBox_GBD_セーブ読書.Controls.Add(Me.CheckBox_GBD_保存)
        Me.GroupBox_GBD_セーブ読書.Controls.Add(Me.Label45)
        Me.GroupBox_GBD_セーブ読書.Controls.Add(Me.Label_GBD_W_CRC)
        Me.GroupBox_GBD_セーブ読書.Controls.Add(Me.Label_GBD_R_CRC)
        Me.GroupBox_GBD_セーブ読書.Controls.Add(Me.Label48)
        Me.GroupBox_GBD_セーブ読書.Controls.Add(Me.Button_GBD_セーブ読込)
        Me.GroupBox_GBD_セーブ読書.Controls.Add(Me.Button_GBD_セーブ書込)
        Me.GroupBox_GBD_セーブ読書.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_GBD_セーブ読書.Location = New System.Drawing.Point(264, 101)
        Me.GroupBox_GBD_セーブ読書.Name = "GroupBox_GBD_セーブ読書"
        Me.GroupBox_GBD_セーブ読書.Size = New System.Drawing.Size(252, 112)
        Me.GroupBox_GBD_セーブ読書.TabIndex = 1
        Me.GroupBox_GBD_セーブ読書.TabStop = False
        Me.GroupBox_GBD_セーブ読書.Text = "セーブデータ読書"
        'CheckBox_GBD_DUMP
        Me.CheckBox_GBD_DUMP.AutoSize = True
        Me.CheckBox_GBD_DUMP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_GBD_DUMP.Location = New System.Drawing.Point(171, 32)
        Me.CheckBox_GBD_DUMP.Name = "CheckBox_GBD_DUMP"
        Me.CheckBox_GBD_DUMP.Size = New System.Drawing.Size(75, 16)
        Me.CheckBox_GBD_DUMP.TabIndex = 18
        Me.CheckBox_GBD_DUMP.Text = "ダンプ表示"
        Me.CheckBox_GBD_DUMP.UseVisualStyleBackColor = True
        'CheckBox_GBD_保存
        Me.CheckBox_GBD_保存.AutoSize = True
        Me.CheckBox_GBD_保存.Checked = True
        Me.CheckBox_GBD_保存.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_GBD_保存.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox_GBD_保存.Location = New System.Drawing.Point(117, 32)
        Me.CheckBox_GBD_保存.Name = "CheckBox_GBD_保存"
        Me.CheckBox_GBD_保存.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox_GBD_保存.TabIndex = 18
        Me.CheckBox_GBD_保存.Text = "保存"
        Me.CheckBox_GBD_保存.UseVisualStyleBackColor = True
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(33, 88)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(41, 12)
        Me.Label45.TabIndex = 16
        Me.Label45.Text = "CRC32:"
        'Label_GBD_W_CRC
        Me.Label_GBD_W_CRC.AutoSize = True
        Me.Label_GBD_W_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_GBD_W_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_GBD_W_CRC.Location = New System.Drawing.Point(74, 88)
        Me.Label_GBD_W_CRC.Name = "Label_GBD_W_CRC"
        Me.Label_GBD_W_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_GBD_W_CRC.TabIndex = 17
        Me.Label_GBD_W_CRC.Text = "--------"
        'Label_GBD_R_CRC
        Me.Label_GBD_R_CRC.AutoSize = True
        Me.Label_GBD_R_CRC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_GBD_R_CRC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_GBD_R_CRC.Location = New System.Drawing.Point(74, 59)
        Me.Label_GBD_R_CRC.Name = "Label_GBD_R_CRC"
        Me.Label_GBD_R_CRC.Size = New System.Drawing.Size(53, 12)
        Me.Label_GBD_R_CRC.TabIndex = 17
        Me.Label_GBD_R_CRC.Text = "--------"
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(33, 59)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(41, 12)
        Me.Label48.TabIndex = 17
        Me.Label48.Text = "CRC32:"
        'Button_GBD_セーブ読込
        Me.Button_GBD_セーブ読込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_GBD_セーブ読込.Location = New System.Drawing.Point(129, 54)
        Me.Button_GBD_セーブ読込.Name = "Button_GBD_セーブ読込"
        Me.Button_GBD_セーブ読込.Size = New System.Drawing.Size(117, 23)
        Me.Button_GBD_セーブ読込.TabIndex = 15
        Me.Button_GBD_セーブ読込.Text = "読込"
        Me.Button_GBD_セーブ読込.UseVisualStyleBackColor = True
        'Button_GBD_セーブ書込
        Me.Button_GBD_セーブ書込.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_GBD_セーブ書込.Location = New System.Drawing.Point(129, 83)
        Me.Button_GBD_セーブ書込.Name = "Button_GBD_セーブ書込"
        Me.Button_GBD_セーブ書込.Size = New System.Drawing.Size(117, 23)
        Me.Button_GBD_セーブ書込.TabIndex = 15
        Me.Button_GBD_セーブ書込.Text = "書込"
        Me.Button_GBD_セーブ書込.UseVisualStyleBackColor = True
        'GroupBox_GBD_ROM吸い出し
        Me.GroupBox_GBD_ROM吸い出し.Controls.Add(Me.Button_GBD_ROM吸い出し)
        Me.GroupBox_GBD_ROM吸い出し.Enabled = False
        Me.GroupBox_GBD_ROM吸い出し.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_GBD_ROM吸い出し.Location = New System.Drawing.Point(6, 101)
        Me.GroupBox_GBD_ROM吸い出し.Name = "GroupBox_GBD_ROM吸い出し"
        Me.GroupBox_GBD_ROM吸い出し.Size = New System.Drawing.Size(252, 112)
        Me.GroupBox_GBD_ROM吸い出し.TabIndex = 1
        Me.GroupBox_GBD_ROM吸い出し.TabStop = False
        Me.GroupBox_GBD_ROM吸い出し.Text = "ROM吸い出し"
        'Button_GBD_ROM吸い出し
        Me.Button_GBD_ROM吸い出し.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_GBD_ROM吸い出し.Location = New System.Drawing.Point(129, 83)
        Me.Button_GBD_ROM吸い出し.Name = "Button_GBD_ROM吸い出し"
        Me.Button_GBD_ROM吸い出し.Size = New System.Drawing.Size(117, 23)
        Me.Button_GBD_ROM吸い出し.TabIndex = 15
        Me.Button_GBD_ROM吸い出し.Text = "吸い出し"
        Me.Button_GBD_ROM吸い出し.UseVisualStyleBackColor = True
        'GroupBox_GBD_ROM情報
        Me.GroupBox_GBD_ROM情報.Controls.Add(Me.Button_GBD_カートリッジ交換)
        Me.GroupBox_GBD_ROM情報.Controls.Add(Me.Button_GBD_ROM情報取得)
        Me.GroupBox_GBD_ROM情報.Controls.Add(Me.Label49)
        Me.GroupBox_GBD_ROM情報.Controls.Add(Me.Label50)
        Me.GroupBox_GBD_ROM情報.Controls.Add(Me.Label_GBD_RAMSIZE)
        Me.GroupBox_GBD_ROM情報.Controls.Add(Me.Label_GBD_ROMSIZE)
        Me.GroupBox_GBD_ROM情報.Controls.Add(Me.Label_GBD_CHIP)
        Me.GroupBox_GBD_ROM情報.Controls.Add(Me.Label_GBD_TITLE)
        Me.GroupBox_GBD_ROM情報.Controls.Add(Me.Label55)
        Me.GroupBox_GBD_ROM情報.Controls.Add(Me.Label56)
        Me.GroupBox_GBD_ROM情報.Enabled = False
        Me.GroupBox_GBD_ROM情報.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox_GBD_ROM情報.Location = New System.Drawing.Point(6, 15)
        Me.GroupBox_GBD_ROM情報.Name = "GroupBox_GBD_ROM情報"
        Me.GroupBox_GBD_ROM情報.Size = New System.Drawing.Size(510, 80)
        Me.GroupBox_GBD_ROM情報.TabIndex = 0
        Me.GroupBox_GBD_ROM情報.TabStop = False
        Me.GroupBox_GBD_ROM情報.Text = "ROM情報"
        'Button_GBD_カートリッジ交換
        Me.Button_GBD_カートリッジ交換.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_GBD_カートリッジ交換.Location = New System.Drawing.Point(264, 51)
        Me.Button_GBD_カートリッジ交換.Name = "Button_GBD_カートリッジ交換"
        Me.Button_GBD_カートリッジ交換.Size = New System.Drawing.Size(117, 23)
        Me.Button_GBD_カートリッジ交換.TabIndex = 15
        Me.Button_GBD_カートリッジ交換.Text = "カートリッジ交換"
        Me.Button_GBD_カートリッジ交換.UseVisualStyleBackColor = True
        'Button_GBD_ROM情報取得
        Me.Button_GBD_ROM情報取得.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_GBD_ROM情報取得.Location = New System.Drawing.Point(387, 51)
        Me.Button_GBD_ROM情報取得.Name = "Button_GBD_ROM情報取得"
        Me.Button_GBD_ROM情報取得.Size = New System.Drawing.Size(117, 23)
        Me.Button_GBD_ROM情報取得.TabIndex = 15
        Me.Button_GBD_ROM情報取得.Text = "ROM情報取得"
        Me.Button_GBD_ROM情報取得.UseVisualStyleBackColor = True
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(6, 18)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(71, 12)
        Me.Label49.TabIndex = 11
        Me.Label49.Text = "ROM TITLE :"
        'Label50
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(6, 33)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(71, 12)
        Me.Label50.TabIndex = 12
        Me.Label50.Text = "CHIPS     :"
        'Label_GBD_RAMSIZE
        Me.Label_GBD_RAMSIZE.AutoSize = True
        Me.Label_GBD_RAMSIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_GBD_RAMSIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_GBD_RAMSIZE.Location = New System.Drawing.Point(83, 63)
        Me.Label_GBD_RAMSIZE.Name = "Label_GBD_RAMSIZE"
        Me.Label_GBD_RAMSIZE.Size = New System.Drawing.Size(11, 12)
        Me.Label_GBD_RAMSIZE.TabIndex = 17
        Me.Label_GBD_RAMSIZE.Text = "-"
        'Label_GBD_ROMSIZE
        Me.Label_GBD_ROMSIZE.AutoSize = True
        Me.Label_GBD_ROMSIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_GBD_ROMSIZE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_GBD_ROMSIZE.Location = New System.Drawing.Point(83, 48)
        Me.Label_GBD_ROMSIZE.Name = "Label_GBD_ROMSIZE"
        Me.Label_GBD_ROMSIZE.Size = New System.Drawing.Size(11, 12)
        Me.Label_GBD_ROMSIZE.TabIndex = 17
        Me.Label_GBD_ROMSIZE.Text = "-"
        'Label_GBD_CHIP
        Me.Label_GBD_CHIP.AutoSize = True
        Me.Label_GBD_CHIP.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_GBD_CHIP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_GBD_CHIP.Location = New System.Drawing.Point(83, 33)
        Me.Label_GBD_CHIP.Name = "Label_GBD_CHIP"
        Me.Label_GBD_CHIP.Size = New System.Drawing.Size(11, 12)
        Me.Label_GBD_CHIP.TabIndex = 17
        Me.Label_GBD_CHIP.Text = "-"
        'Label_GBD_TITLE
        Me.Label_GBD_TITLE.AutoSize = True
        Me.Label_GBD_TITLE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_GBD_TITLE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_GBD_TITLE.Location = New System.Drawing.Point(83, 18)
        Me.Label_GBD_TITLE.Name = "Label_GBD_TITLE"
        Me.Label_GBD_TITLE.Size = New System.Drawing.Size(149, 12)
        Me.Label_GBD_TITLE.TabIndex = 17
        Me.Label_GBD_TITLE.Text = "セーブデータ読書のみ対応"
        'Label55
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(6, 48)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(71, 12)
        Me.Label55.TabIndex = 13
        Me.Label55.Text = "ROM SIZE  :"
        'Label56
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(6, 63)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(71, 12)
        Me.Label56.TabIndex = 14
        Me.Label56.Text = "SRAM SIZE :"
        'ProgressBar1
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 492)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(540, 15)
        Me.ProgressBar1.TabIndex = 33
        'ListView1
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView1.Location = New System.Drawing.Point(12, 283)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(540, 205)
        Me.ListView1.TabIndex = 32
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        'ColumnHeader1
        Me.ColumnHeader1.Text = "ログ (クリア：右クリック)"
        Me.ColumnHeader1.Width = 465
        'ContextMenuStrip1
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ログクリアToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(119, 26)
        'ログクリアToolStripMenuItem
        Me.ログクリアToolStripMenuItem.Name = "ログクリアToolStripMenuItem"
        Me.ログクリアToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.ログクリアToolStripMenuItem.Text = "ログクリア"
        'LinkLabel1
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.Black
        Me.LinkLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel1.Location = New System.Drawing.Point(485, 31)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(69, 12)
        Me.LinkLabel1.TabIndex = 35
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "詳細表示 >>"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Black
        'Form1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 511)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "GBメモリ書換 for PIC32 [V1.07a]"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox_書き換え.ResumeLayout(False)
        Me.GroupBox_書き換え.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox_GBM.ResumeLayout(False)
        Me.GroupBox_GBM_セーブ読書.ResumeLayout(False)
        Me.GroupBox_GBM_セーブ読書.PerformLayout()
        Me.GroupBox_GBM_ROM吸い出し.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox_MBC17.ResumeLayout(False)
        Me.GroupBox_MBC17_セーブ読書.ResumeLayout(False)
        Me.GroupBox_MBC17_セーブ読書.PerformLayout()
        Me.GroupBox_MBC17_ROM吸い出し.ResumeLayout(False)
        Me.GroupBox_特殊MBC1.ResumeLayout(False)
        Me.GroupBox_特殊MBC1.PerformLayout()
        Me.GroupBox_MBC17_ROM情報.ResumeLayout(False)
        Me.GroupBox_MBC17_ROM情報.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox_MMM01.ResumeLayout(False)
        Me.GroupBox_MMM01_ROM情報.ResumeLayout(False)
        Me.GroupBox_MMM01_ROM情報.PerformLayout()
        Me.GroupBox_MMM01_ROM吸い出し.ResumeLayout(False)
        Me.GroupBox_MMM01_フォーマット.ResumeLayout(False)
        Me.GroupBox_MMM01_フォーマット.PerformLayout()
        Me.GroupBox_MMM01_セーブ読書.ResumeLayout(False)
        Me.GroupBox_MMM01_セーブ読書.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox_MBC6.ResumeLayout(False)
        Me.GroupBox_MBC6_ROM情報.ResumeLayout(False)
        Me.GroupBox_MBC6_ROM情報.PerformLayout()
        Me.GroupBox_MBC6_FLASH読書.ResumeLayout(False)
        Me.GroupBox_MBC6_FLASH読書.PerformLayout()
        Me.GroupBox_MBC6_セーブ読書.ResumeLayout(False)
        Me.GroupBox_MBC6_セーブ読書.PerformLayout()
        Me.GroupBox_MBC6_ROM吸い出し.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox_TAMA5.ResumeLayout(False)
        Me.GroupBox_TAMA5_セーブ読書.ResumeLayout(False)
        Me.GroupBox_TAMA5_セーブ読書.PerformLayout()
        Me.GroupBox_TAMA5_ROM吸い出し.ResumeLayout(False)
        Me.GroupBox_TAMA5_ROM情報.ResumeLayout(False)
        Me.GroupBox_TAMA5_ROM情報.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox_MAC_GBD.ResumeLayout(False)
        Me.GroupBox_GBD_セーブ読書.ResumeLayout(False)
        Me.GroupBox_GBD_セーブ読書.PerformLayout()
        Me.GroupBox_GBD_ROM吸い出し.ResumeLayout(False)
        Me.GroupBox_GBD_ROM情報.ResumeLayout(False)
        Me.GroupBox_GBD_ROM情報.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class

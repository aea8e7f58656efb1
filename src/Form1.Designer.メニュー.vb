Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each field is declared WithEvents, so methods in Form1 can attach to its events with Handles
    ''' clauses. Friend access lets other code in the same assembly reach it. A field holds Nothing
    ''' until something assigns it, and handlers fire only for the instance currently stored.
    ''' </summary>
    Friend WithEvents GBメモリコピー品判定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全バックアップToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 復元ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Buttons, a link label and a group box are declared among the menu items. Any Handles clause
    ''' on one of them must name an event that its declared WinForms type exposes.
    ''' </summary>
    Friend WithEvents Button_ゲームリストプレビュー As System.Windows.Forms.Button
    Friend WithEvents Button_CL0 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox_書き換え As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A separator field carries no command of its own. Holding it as a field lets code refer to it
    ''' by name, like any other item.
    ''' </summary>
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents デバッグToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_コマンドバンクROM読込RAM読込 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents デバッグ_フラッシュデバイス読込 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents デバッグ_ブートセクター読込 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_ブートセクター書込100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents デバッグ_フラッシュイレースのみ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_フラッシュイレース書込 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents デバッグ_全セーブデータ読込20000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_全セーブデータ書込20000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents デバッグ_データ保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_メニュー保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents デバッグ_WINビットマップGBビットマップ変換 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents デバッグ_MBC6フラッシュデバイス読込 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_MBC6フラッシュ隠しセクター読込 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_MBC6フラッシュ隠しセクターイレース As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_MBC6フラッシュ隠しセクター書込み As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ContextMenuStrip appears only when it is assigned to a control's ContextMenuStrip property
    ''' or shown explicitly. Declaring it here does not make it appear on its own.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ログクリアToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NPタイトルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class

Namespace SFメモリ書換2_カメレオン
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents SFメモリコピー品判定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SFメモリブートセクター情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox_ダンプ As System.Windows.Forms.CheckBox
    Friend WithEvents Button_プレビュー As System.Windows.Forms.Button
    Friend WithEvents Button_クリア0 As System.Windows.Forms.Button
    Friend WithEvents Button_オールクリア As System.Windows.Forms.Button
    Friend WithEvents GroupBox_書き換え As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents デバッグToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバイス読込ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_デバイス読込_チップ1C00000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_デバイス読込_チップ2E00000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ブートセクター読込ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_ブートセクター読込_チップ1C00000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_ブートセクター読込_チップ2E00000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ブートセクター書込ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_ブートセクター書込_チップ1C00000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_ブートセクター書込_チップ2E00000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents チップ書込ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_チップ書込_チップ1C00000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_チップ書込_チップ2E00000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents セクタープロテクト解除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_セクタープロテクト解除_チップ1C00000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_セクタープロテクト解除_チップ2E00000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents デバッグ_INDEXバンク設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_リニアモード設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents デバッグ_メニューセクター保存 As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents デバッグ_IO24002407読込 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_ROM情報読込 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_ROM読込 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents デバッグ_データ保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents デバッグ_配列内容 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents デバッグ_書込設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NPタイトルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ログクリアToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace

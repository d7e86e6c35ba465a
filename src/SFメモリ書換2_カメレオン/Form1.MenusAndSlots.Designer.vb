Namespace SFメモリ書換2_カメレオン
Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents オプションToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バックアップToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バックアップToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 復元ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents メニュー吸い出しToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ツクール読込書込ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents スーファミToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ST010011018セーブデータ読込書込ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SPC7110セーブデータ読込書込ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents カセット認識テストToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PIC32接続ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PIC32切断ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox_index0 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_index1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_index2 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox_index3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_index4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_index5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_bitmap7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_index6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_bitmap6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_index7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_bitmap5 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_bitmap4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_bitmap3 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox_bitmap2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_bitmap1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button_書換 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button_クリア7 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button_クリア3 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button_クリア5 As System.Windows.Forms.Button
End Class
End Namespace

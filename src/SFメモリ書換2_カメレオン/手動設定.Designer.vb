Namespace SFメモリ書換2_カメレオン
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 手動設定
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_メーカー手動 = New System.Windows.Forms.ComboBox()
        Me.TextBox_ROM_TITLE_手動 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_文字数 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox_VER_手動 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox_RELESE_手動 = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox_SRAM_手動 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox_ROMSIZE_手動 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox_CHIPSET_手動 = New System.Windows.Forms.ComboBox()
        Me.ComboBox_MODE_手動 = New System.Windows.Forms.ComboBox()
        Me.ListView_テンプレート = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_キャンセル = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboBox_メーカー手動)
        Me.GroupBox1.Controls.Add(Me.TextBox_ROM_TITLE_手動)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label_文字数)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ComboBox_VER_手動)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ComboBox_RELESE_手動)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.ComboBox_SRAM_手動)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.ComboBox_ROMSIZE_手動)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.ComboBox_CHIPSET_手動)
        Me.GroupBox1.Controls.Add(Me.ComboBox_MODE_手動)
        Me.GroupBox1.Location = New System.Drawing.Point(286, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(332, 256)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ヘッダ　設定"
        '
        'ComboBox_メーカー手動
        '
        Me.ComboBox_メーカー手動.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_メーカー手動.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_メーカー手動.FormattingEnabled = True
        Me.ComboBox_メーカー手動.Location = New System.Drawing.Point(121, 197)
        Me.ComboBox_メーカー手動.MaxDropDownItems = 20
        Me.ComboBox_メーカー手動.Name = "ComboBox_メーカー手動"
        Me.ComboBox_メーカー手動.Size = New System.Drawing.Size(177, 20)
        Me.ComboBox_メーカー手動.TabIndex = 6
        '
        'TextBox_ROM_TITLE_手動
        '
        Me.TextBox_ROM_TITLE_手動.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_ROM_TITLE_手動.Location = New System.Drawing.Point(121, 18)
        Me.TextBox_ROM_TITLE_手動.MaxLength = 14
        Me.TextBox_ROM_TITLE_手動.Name = "TextBox_ROM_TITLE_手動"
        Me.TextBox_ROM_TITLE_手動.Size = New System.Drawing.Size(177, 19)
        Me.TextBox_ROM_TITLE_手動.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ROMタイトル"
        '
        'Label_文字数
        '
        Me.Label_文字数.AutoSize = True
        Me.Label_文字数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_文字数.Location = New System.Drawing.Point(300, 21)
        Me.Label_文字数.Name = "Label_文字数"
        Me.Label_文字数.Size = New System.Drawing.Size(23, 12)
        Me.Label_文字数.TabIndex = 5
        Me.Label_文字数.Text = "[0]"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(19, 123)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 12)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "[自動選択]"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(17, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 12)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "[半角14(全角7)]"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "MODE"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "CHIPSET"
        '
        'ComboBox_VER_手動
        '
        Me.ComboBox_VER_手動.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_VER_手動.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_VER_手動.FormattingEnabled = True
        Me.ComboBox_VER_手動.Location = New System.Drawing.Point(121, 228)
        Me.ComboBox_VER_手動.Name = "ComboBox_VER_手動"
        Me.ComboBox_VER_手動.Size = New System.Drawing.Size(177, 20)
        Me.ComboBox_VER_手動.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 111)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "ROMサイズ"
        '
        'ComboBox_RELESE_手動
        '
        Me.ComboBox_RELESE_手動.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_RELESE_手動.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_RELESE_手動.FormattingEnabled = True
        Me.ComboBox_RELESE_手動.Location = New System.Drawing.Point(121, 168)
        Me.ComboBox_RELESE_手動.Name = "ComboBox_RELESE_手動"
        Me.ComboBox_RELESE_手動.Size = New System.Drawing.Size(177, 20)
        Me.ComboBox_RELESE_手動.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "SRAMサイズ"
        '
        'ComboBox_SRAM_手動
        '
        Me.ComboBox_SRAM_手動.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_SRAM_手動.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_SRAM_手動.FormattingEnabled = True
        Me.ComboBox_SRAM_手動.Location = New System.Drawing.Point(121, 138)
        Me.ComboBox_SRAM_手動.Name = "ComboBox_SRAM_手動"
        Me.ComboBox_SRAM_手動.Size = New System.Drawing.Size(177, 20)
        Me.ComboBox_SRAM_手動.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 200)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 12)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "メーカーコード"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "リリース"
        '
        'ComboBox_ROMSIZE_手動
        '
        Me.ComboBox_ROMSIZE_手動.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_ROMSIZE_手動.Enabled = False
        Me.ComboBox_ROMSIZE_手動.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_ROMSIZE_手動.FormattingEnabled = True
        Me.ComboBox_ROMSIZE_手動.Location = New System.Drawing.Point(121, 108)
        Me.ComboBox_ROMSIZE_手動.Name = "ComboBox_ROMSIZE_手動"
        Me.ComboBox_ROMSIZE_手動.Size = New System.Drawing.Size(177, 20)
        Me.ComboBox_ROMSIZE_手動.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 231)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 12)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Ver"
        '
        'ComboBox_CHIPSET_手動
        '
        Me.ComboBox_CHIPSET_手動.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_CHIPSET_手動.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_CHIPSET_手動.FormattingEnabled = True
        Me.ComboBox_CHIPSET_手動.Location = New System.Drawing.Point(121, 78)
        Me.ComboBox_CHIPSET_手動.Name = "ComboBox_CHIPSET_手動"
        Me.ComboBox_CHIPSET_手動.Size = New System.Drawing.Size(177, 20)
        Me.ComboBox_CHIPSET_手動.TabIndex = 2
        '
        'ComboBox_MODE_手動
        '
        Me.ComboBox_MODE_手動.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_MODE_手動.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox_MODE_手動.FormattingEnabled = True
        Me.ComboBox_MODE_手動.Location = New System.Drawing.Point(121, 48)
        Me.ComboBox_MODE_手動.Name = "ComboBox_MODE_手動"
        Me.ComboBox_MODE_手動.Size = New System.Drawing.Size(177, 20)
        Me.ComboBox_MODE_手動.TabIndex = 2
        '
        'ListView_テンプレート
        '
        Me.ListView_テンプレート.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView_テンプレート.FullRowSelect = True
        Me.ListView_テンプレート.GridLines = True
        Me.ListView_テンプレート.HideSelection = False
        Me.ListView_テンプレート.Location = New System.Drawing.Point(12, 12)
        Me.ListView_テンプレート.MultiSelect = False
        Me.ListView_テンプレート.Name = "ListView_テンプレート"
        Me.ListView_テンプレート.Size = New System.Drawing.Size(268, 256)
        Me.ListView_テンプレート.TabIndex = 10
        Me.ListView_テンプレート.UseCompatibleStateImageBehavior = False
        Me.ListView_テンプレート.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ヘッダ テンプレート"
        Me.ColumnHeader1.Width = 240
        '
        'Button_OK
        '
        Me.Button_OK.Location = New System.Drawing.Point(518, 274)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(100, 23)
        Me.Button_OK.TabIndex = 8
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_キャンセル
        '
        Me.Button_キャンセル.Location = New System.Drawing.Point(412, 274)
        Me.Button_キャンセル.Name = "Button_キャンセル"
        Me.Button_キャンセル.Size = New System.Drawing.Size(100, 23)
        Me.Button_キャンセル.TabIndex = 9
        Me.Button_キャンセル.Text = "キャンセル"
        Me.Button_キャンセル.UseVisualStyleBackColor = True
        '
        '手動設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 307)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ListView_テンプレート)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_キャンセル)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "手動設定"
        Me.Text = "手動設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox_メーカー手動 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox_ROM_TITLE_手動 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_文字数 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_VER_手動 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_RELESE_手動 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_SRAM_手動 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_ROMSIZE_手動 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_CHIPSET_手動 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox_MODE_手動 As System.Windows.Forms.ComboBox
    Friend WithEvents ListView_テンプレート As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_キャンセル As System.Windows.Forms.Button
End Class
End Namespace

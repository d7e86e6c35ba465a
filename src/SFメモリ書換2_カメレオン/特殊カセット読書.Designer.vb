Namespace SFメモリ書換2_カメレオン
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 特殊カセット読書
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(特殊カセット読書))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.RButton1 = New System.Windows.Forms.RadioButton()
        Me.RButton2 = New System.Windows.Forms.RadioButton()
        Me.RButton9 = New System.Windows.Forms.RadioButton()
        Me.RButton8 = New System.Windows.Forms.RadioButton()
        Me.RButton3 = New System.Windows.Forms.RadioButton()
        Me.RButton4 = New System.Windows.Forms.RadioButton()
        Me.RButton7 = New System.Windows.Forms.RadioButton()
        Me.RButton6 = New System.Windows.Forms.RadioButton()
        Me.RButton5 = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.RButton23 = New System.Windows.Forms.RadioButton()
        Me.RButton22 = New System.Windows.Forms.RadioButton()
        Me.RButton21 = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.RButton33 = New System.Windows.Forms.RadioButton()
        Me.RButton32 = New System.Windows.Forms.RadioButton()
        Me.RButton31 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBox_保存 = New System.Windows.Forms.CheckBox()
        Me.Label_W_BS = New System.Windows.Forms.Label()
        Me.Label_R_BS = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(410, 146)
        Me.TabControl1.TabIndex = 31
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.RButton1)
        Me.TabPage1.Controls.Add(Me.RButton2)
        Me.TabPage1.Controls.Add(Me.RButton9)
        Me.TabPage1.Controls.Add(Me.RButton8)
        Me.TabPage1.Controls.Add(Me.RButton3)
        Me.TabPage1.Controls.Add(Me.RButton4)
        Me.TabPage1.Controls.Add(Me.RButton7)
        Me.TabPage1.Controls.Add(Me.RButton6)
        Me.TabPage1.Controls.Add(Me.RButton5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(402, 120)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "衛星放送対応カセット"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'RButton1
        '
        Me.RButton1.AutoSize = True
        Me.RButton1.Checked = True
        Me.RButton1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RButton1.Location = New System.Drawing.Point(6, 6)
        Me.RButton1.Name = "RButton1"
        Me.RButton1.Size = New System.Drawing.Size(96, 16)
        Me.RButton1.TabIndex = 0
        Me.RButton1.TabStop = True
        Me.RButton1.Text = "RPGツクール2"
        Me.RButton1.UseVisualStyleBackColor = True
        '
        'RButton2
        '
        Me.RButton2.AutoSize = True
        Me.RButton2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RButton2.Location = New System.Drawing.Point(6, 28)
        Me.RButton2.Name = "RButton2"
        Me.RButton2.Size = New System.Drawing.Size(139, 16)
        Me.RButton2.TabIndex = 1
        Me.RButton2.Text = "サウンドノベルツクール"
        Me.RButton2.UseVisualStyleBackColor = True
        '
        'RButton9
        '
        Me.RButton9.AutoSize = True
        Me.RButton9.Location = New System.Drawing.Point(165, 72)
        Me.RButton9.Name = "RButton9"
        Me.RButton9.Size = New System.Drawing.Size(219, 16)
        Me.RButton9.TabIndex = 8
        Me.RButton9.Text = "ＢＳ－Ｘ  それは名前を盗まれた街の物語"
        Me.RButton9.UseVisualStyleBackColor = True
        '
        'RButton8
        '
        Me.RButton8.AutoSize = True
        Me.RButton8.Enabled = False
        Me.RButton8.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RButton8.Location = New System.Drawing.Point(165, 50)
        Me.RButton8.Name = "RButton8"
        Me.RButton8.Size = New System.Drawing.Size(159, 16)
        Me.RButton8.TabIndex = 7
        Me.RButton8.Text = "糸井重里のバス釣りＮｏ．１"
        Me.RButton8.UseVisualStyleBackColor = True
        '
        'RButton3
        '
        Me.RButton3.AutoSize = True
        Me.RButton3.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RButton3.Location = New System.Drawing.Point(6, 50)
        Me.RButton3.Name = "RButton3"
        Me.RButton3.Size = New System.Drawing.Size(130, 16)
        Me.RButton3.TabIndex = 2
        Me.RButton3.Text = "ダービースタリオン96"
        Me.RButton3.UseVisualStyleBackColor = True
        '
        'RButton4
        '
        Me.RButton4.AutoSize = True
        Me.RButton4.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RButton4.Location = New System.Drawing.Point(6, 72)
        Me.RButton4.Name = "RButton4"
        Me.RButton4.Size = New System.Drawing.Size(47, 16)
        Me.RButton4.TabIndex = 3
        Me.RButton4.Text = "鮫亀"
        Me.RButton4.UseVisualStyleBackColor = True
        '
        'RButton7
        '
        Me.RButton7.AutoSize = True
        Me.RButton7.Enabled = False
        Me.RButton7.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RButton7.Location = New System.Drawing.Point(165, 28)
        Me.RButton7.Name = "RButton7"
        Me.RButton7.Size = New System.Drawing.Size(131, 16)
        Me.RButton7.TabIndex = 6
        Me.RButton7.Text = "ＳＤガンダム ＧＮＥＸＴ"
        Me.RButton7.UseVisualStyleBackColor = True
        '
        'RButton6
        '
        Me.RButton6.AutoSize = True
        Me.RButton6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RButton6.Location = New System.Drawing.Point(165, 6)
        Me.RButton6.Name = "RButton6"
        Me.RButton6.Size = New System.Drawing.Size(151, 16)
        Me.RButton6.TabIndex = 5
        Me.RButton6.Text = "音楽ツクール かなでーる"
        Me.RButton6.UseVisualStyleBackColor = True
        '
        'RButton5
        '
        Me.RButton5.AutoSize = True
        Me.RButton5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RButton5.Location = New System.Drawing.Point(6, 94)
        Me.RButton5.Name = "RButton5"
        Me.RButton5.Size = New System.Drawing.Size(99, 16)
        Me.RButton5.TabIndex = 4
        Me.RButton5.Text = "常勝麻雀 天牌"
        Me.RButton5.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.RButton23)
        Me.TabPage2.Controls.Add(Me.RButton22)
        Me.TabPage2.Controls.Add(Me.RButton21)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(402, 120)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "ST010/011/018"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'RButton23
        '
        Me.RButton23.AutoSize = True
        Me.RButton23.Location = New System.Drawing.Point(6, 50)
        Me.RButton23.Name = "RButton23"
        Me.RButton23.Size = New System.Drawing.Size(140, 16)
        Me.RButton23.TabIndex = 2
        Me.RButton23.TabStop = True
        Me.RButton23.Text = "早指し二段 森田将棋２"
        Me.RButton23.UseVisualStyleBackColor = True
        '
        'RButton22
        '
        Me.RButton22.AutoSize = True
        Me.RButton22.Location = New System.Drawing.Point(6, 28)
        Me.RButton22.Name = "RButton22"
        Me.RButton22.Size = New System.Drawing.Size(132, 16)
        Me.RButton22.TabIndex = 1
        Me.RButton22.TabStop = True
        Me.RButton22.Text = "早指し二段 森田将棋"
        Me.RButton22.UseVisualStyleBackColor = True
        '
        'RButton21
        '
        Me.RButton21.AutoSize = True
        Me.RButton21.Checked = True
        Me.RButton21.Location = New System.Drawing.Point(6, 6)
        Me.RButton21.Name = "RButton21"
        Me.RButton21.Size = New System.Drawing.Size(221, 16)
        Me.RButton21.TabIndex = 0
        Me.RButton21.TabStop = True
        Me.RButton21.Text = "エキゾースト・ヒート Ｆ１ドライバーへの軌跡"
        Me.RButton21.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.RButton33)
        Me.TabPage3.Controls.Add(Me.RButton32)
        Me.TabPage3.Controls.Add(Me.RButton31)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(402, 120)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "SPC7110"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'RButton33
        '
        Me.RButton33.AutoSize = True
        Me.RButton33.Location = New System.Drawing.Point(6, 50)
        Me.RButton33.Name = "RButton33"
        Me.RButton33.Size = New System.Drawing.Size(127, 16)
        Me.RButton33.TabIndex = 2
        Me.RButton33.Text = "桃太郎電鉄ＨＡＰＰＹ"
        Me.RButton33.UseVisualStyleBackColor = True
        '
        'RButton32
        '
        Me.RButton32.AutoSize = True
        Me.RButton32.Location = New System.Drawing.Point(6, 28)
        Me.RButton32.Name = "RButton32"
        Me.RButton32.Size = New System.Drawing.Size(125, 16)
        Me.RButton32.TabIndex = 1
        Me.RButton32.Text = "スーパーパワーリーグ４"
        Me.RButton32.UseVisualStyleBackColor = True
        '
        'RButton31
        '
        Me.RButton31.AutoSize = True
        Me.RButton31.Checked = True
        Me.RButton31.Location = New System.Drawing.Point(6, 6)
        Me.RButton31.Name = "RButton31"
        Me.RButton31.Size = New System.Drawing.Size(107, 16)
        Me.RButton31.TabIndex = 0
        Me.RButton31.TabStop = True
        Me.RButton31.Text = "天外魔境ＺＥＲＯ"
        Me.RButton31.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(189, 198)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "CRC32 :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(189, 169)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 12)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "CRC32 :"
        '
        'CheckBox_保存
        '
        Me.CheckBox_保存.AutoSize = True
        Me.CheckBox_保存.Checked = True
        Me.CheckBox_保存.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_保存.Location = New System.Drawing.Point(359, 168)
        Me.CheckBox_保存.Name = "CheckBox_保存"
        Me.CheckBox_保存.Size = New System.Drawing.Size(48, 16)
        Me.CheckBox_保存.TabIndex = 37
        Me.CheckBox_保存.Text = "保存"
        Me.CheckBox_保存.UseVisualStyleBackColor = True
        '
        'Label_W_BS
        '
        Me.Label_W_BS.AutoSize = True
        Me.Label_W_BS.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_W_BS.Location = New System.Drawing.Point(242, 198)
        Me.Label_W_BS.Name = "Label_W_BS"
        Me.Label_W_BS.Size = New System.Drawing.Size(53, 12)
        Me.Label_W_BS.TabIndex = 33
        Me.Label_W_BS.Text = "--------"
        '
        'Label_R_BS
        '
        Me.Label_R_BS.AutoSize = True
        Me.Label_R_BS.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_R_BS.Location = New System.Drawing.Point(242, 169)
        Me.Label_R_BS.Name = "Label_R_BS"
        Me.Label_R_BS.Size = New System.Drawing.Size(53, 12)
        Me.Label_R_BS.TabIndex = 34
        Me.Label_R_BS.Text = "--------"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(301, 193)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(52, 23)
        Me.Button2.TabIndex = 38
        Me.Button2.Text = "書込"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(302, 164)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(51, 23)
        Me.Button1.TabIndex = 32
        Me.Button1.Text = "読込"
        Me.Button1.UseVisualStyleBackColor = True
        '
        '特殊カセット読書
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(429, 228)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CheckBox_保存)
        Me.Controls.Add(Me.Label_W_BS)
        Me.Controls.Add(Me.Label_R_BS)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "特殊カセット読書"
        Me.Text = "特殊カセット セーブデータ読書"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents RButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents RButton23 As System.Windows.Forms.RadioButton
    Friend WithEvents RButton22 As System.Windows.Forms.RadioButton
    Friend WithEvents RButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents RButton33 As System.Windows.Forms.RadioButton
    Friend WithEvents RButton32 As System.Windows.Forms.RadioButton
    Friend WithEvents RButton31 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_保存 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_W_BS As System.Windows.Forms.Label
    Friend WithEvents Label_R_BS As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
End Namespace

Namespace SFメモリ書換2_カメレオン
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 書込設定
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(書込設定))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox_4 = New System.Windows.Forms.TextBox()
        Me.TextBox_3 = New System.Windows.Forms.TextBox()
        Me.TextBox_2 = New System.Windows.Forms.TextBox()
        Me.TextBox_1 = New System.Windows.Forms.TextBox()
        Me.TextBox_0 = New System.Windows.Forms.TextBox()
        Me.CBox_menu_LAW = New System.Windows.Forms.CheckBox()
        Me.CBox_menu_day = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox_HS_M = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_HS_0F = New System.Windows.Forms.TextBox()
        Me.TextBox_HS_0B = New System.Windows.Forms.TextBox()
        Me.TextBox_HS_07 = New System.Windows.Forms.TextBox()
        Me.TextBox_HS_03 = New System.Windows.Forms.TextBox()
        Me.TextBox_HS_0D = New System.Windows.Forms.TextBox()
        Me.TextBox_HS_09 = New System.Windows.Forms.TextBox()
        Me.TextBox_HS_05 = New System.Windows.Forms.TextBox()
        Me.TextBox_HS_01 = New System.Windows.Forms.TextBox()
        Me.CBox_隠しセクター_年月日 = New System.Windows.Forms.CheckBox()
        Me.CBox_隠しセクター_メッセージ = New System.Windows.Forms.CheckBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox_4)
        Me.GroupBox2.Controls.Add(Me.TextBox_3)
        Me.GroupBox2.Controls.Add(Me.TextBox_2)
        Me.GroupBox2.Controls.Add(Me.TextBox_1)
        Me.GroupBox2.Controls.Add(Me.TextBox_0)
        Me.GroupBox2.Controls.Add(Me.CBox_menu_LAW)
        Me.GroupBox2.Controls.Add(Me.CBox_menu_day)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 128)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(284, 99)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "マルチメニュー"
        '
        'TextBox_4
        '
        Me.TextBox_4.Location = New System.Drawing.Point(176, 62)
        Me.TextBox_4.MaxLength = 1
        Me.TextBox_4.Name = "TextBox_4"
        Me.TextBox_4.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_4.TabIndex = 2
        Me.TextBox_4.Text = "4"
        '
        'TextBox_3
        '
        Me.TextBox_3.Location = New System.Drawing.Point(150, 62)
        Me.TextBox_3.MaxLength = 1
        Me.TextBox_3.Name = "TextBox_3"
        Me.TextBox_3.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_3.TabIndex = 2
        Me.TextBox_3.Text = "3"
        '
        'TextBox_2
        '
        Me.TextBox_2.Location = New System.Drawing.Point(124, 62)
        Me.TextBox_2.MaxLength = 1
        Me.TextBox_2.Name = "TextBox_2"
        Me.TextBox_2.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_2.TabIndex = 2
        Me.TextBox_2.Text = "2"
        '
        'TextBox_1
        '
        Me.TextBox_1.Location = New System.Drawing.Point(98, 62)
        Me.TextBox_1.MaxLength = 1
        Me.TextBox_1.Name = "TextBox_1"
        Me.TextBox_1.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_1.TabIndex = 2
        Me.TextBox_1.Text = "1"
        '
        'TextBox_0
        '
        Me.TextBox_0.Location = New System.Drawing.Point(72, 62)
        Me.TextBox_0.MaxLength = 1
        Me.TextBox_0.Name = "TextBox_0"
        Me.TextBox_0.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_0.TabIndex = 2
        Me.TextBox_0.Text = "0"
        '
        'CBox_menu_LAW
        '
        Me.CBox_menu_LAW.AutoSize = True
        Me.CBox_menu_LAW.Location = New System.Drawing.Point(6, 40)
        Me.CBox_menu_LAW.Name = "CBox_menu_LAW"
        Me.CBox_menu_LAW.Size = New System.Drawing.Size(75, 16)
        Me.CBox_menu_LAW.TabIndex = 1
        Me.CBox_menu_LAW.Text = "ローソンNo"
        Me.CBox_menu_LAW.UseVisualStyleBackColor = True
        '
        'CBox_menu_day
        '
        Me.CBox_menu_day.AutoSize = True
        Me.CBox_menu_day.Location = New System.Drawing.Point(6, 18)
        Me.CBox_menu_day.Name = "CBox_menu_day"
        Me.CBox_menu_day.Size = New System.Drawing.Size(104, 16)
        Me.CBox_menu_day.TabIndex = 1
        Me.CBox_menu_day.Text = "日付　現在日時"
        Me.CBox_menu_day.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox_HS_M)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBox_HS_0F)
        Me.GroupBox1.Controls.Add(Me.TextBox_HS_0B)
        Me.GroupBox1.Controls.Add(Me.TextBox_HS_07)
        Me.GroupBox1.Controls.Add(Me.TextBox_HS_03)
        Me.GroupBox1.Controls.Add(Me.TextBox_HS_0D)
        Me.GroupBox1.Controls.Add(Me.TextBox_HS_09)
        Me.GroupBox1.Controls.Add(Me.TextBox_HS_05)
        Me.GroupBox1.Controls.Add(Me.TextBox_HS_01)
        Me.GroupBox1.Controls.Add(Me.CBox_隠しセクター_年月日)
        Me.GroupBox1.Controls.Add(Me.CBox_隠しセクター_メッセージ)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(284, 110)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "隠しセクター"
        '
        'TextBox_HS_M
        '
        Me.TextBox_HS_M.Location = New System.Drawing.Point(72, 80)
        Me.TextBox_HS_M.MaxLength = 8
        Me.TextBox_HS_M.Name = "TextBox_HS_M"
        Me.TextBox_HS_M.Size = New System.Drawing.Size(202, 19)
        Me.TextBox_HS_M.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(252, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "秒"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(226, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 12)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "分"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(200, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 12)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "時"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(174, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 12)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "日"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(148, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "月"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(122, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "年"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(96, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "??"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(72, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "11"
        '
        'TextBox_HS_0F
        '
        Me.TextBox_HS_0F.Location = New System.Drawing.Point(254, 33)
        Me.TextBox_HS_0F.Name = "TextBox_HS_0F"
        Me.TextBox_HS_0F.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_HS_0F.TabIndex = 2
        Me.TextBox_HS_0F.Text = "31"
        '
        'TextBox_HS_0B
        '
        Me.TextBox_HS_0B.Location = New System.Drawing.Point(202, 33)
        Me.TextBox_HS_0B.Name = "TextBox_HS_0B"
        Me.TextBox_HS_0B.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_HS_0B.TabIndex = 2
        Me.TextBox_HS_0B.Text = "31"
        '
        'TextBox_HS_07
        '
        Me.TextBox_HS_07.Location = New System.Drawing.Point(150, 33)
        Me.TextBox_HS_07.Name = "TextBox_HS_07"
        Me.TextBox_HS_07.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_HS_07.TabIndex = 2
        Me.TextBox_HS_07.Text = "97"
        '
        'TextBox_HS_03
        '
        Me.TextBox_HS_03.Location = New System.Drawing.Point(98, 33)
        Me.TextBox_HS_03.Name = "TextBox_HS_03"
        Me.TextBox_HS_03.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_HS_03.TabIndex = 2
        Me.TextBox_HS_03.Text = "22"
        '
        'TextBox_HS_0D
        '
        Me.TextBox_HS_0D.Location = New System.Drawing.Point(228, 33)
        Me.TextBox_HS_0D.Name = "TextBox_HS_0D"
        Me.TextBox_HS_0D.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_HS_0D.TabIndex = 2
        Me.TextBox_HS_0D.Text = "12"
        '
        'TextBox_HS_09
        '
        Me.TextBox_HS_09.Location = New System.Drawing.Point(176, 33)
        Me.TextBox_HS_09.Name = "TextBox_HS_09"
        Me.TextBox_HS_09.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_HS_09.TabIndex = 2
        Me.TextBox_HS_09.Text = "10"
        '
        'TextBox_HS_05
        '
        Me.TextBox_HS_05.Location = New System.Drawing.Point(124, 33)
        Me.TextBox_HS_05.Name = "TextBox_HS_05"
        Me.TextBox_HS_05.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_HS_05.TabIndex = 2
        Me.TextBox_HS_05.Text = "19"
        '
        'TextBox_HS_01
        '
        Me.TextBox_HS_01.Location = New System.Drawing.Point(72, 33)
        Me.TextBox_HS_01.Name = "TextBox_HS_01"
        Me.TextBox_HS_01.Size = New System.Drawing.Size(20, 19)
        Me.TextBox_HS_01.TabIndex = 2
        Me.TextBox_HS_01.Text = "11"
        '
        'CBox_隠しセクター_年月日
        '
        Me.CBox_隠しセクター_年月日.AutoSize = True
        Me.CBox_隠しセクター_年月日.Location = New System.Drawing.Point(6, 18)
        Me.CBox_隠しセクター_年月日.Name = "CBox_隠しセクター_年月日"
        Me.CBox_隠しセクター_年月日.Size = New System.Drawing.Size(60, 16)
        Me.CBox_隠しセクター_年月日.TabIndex = 1
        Me.CBox_隠しセクター_年月日.Text = "製造年"
        Me.CBox_隠しセクター_年月日.UseVisualStyleBackColor = True
        '
        'CBox_隠しセクター_メッセージ
        '
        Me.CBox_隠しセクター_メッセージ.AutoSize = True
        Me.CBox_隠しセクター_メッセージ.Location = New System.Drawing.Point(6, 58)
        Me.CBox_隠しセクター_メッセージ.Name = "CBox_隠しセクター_メッセージ"
        Me.CBox_隠しセクター_メッセージ.Size = New System.Drawing.Size(123, 16)
        Me.CBox_隠しセクター_メッセージ.TabIndex = 0
        Me.CBox_隠しセクター_メッセージ.Text = "隠しメッセージを挿入"
        Me.CBox_隠しセクター_メッセージ.UseVisualStyleBackColor = True
        '
        '書込設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(307, 238)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "書込設定"
        Me.Text = "書込設定"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_0 As System.Windows.Forms.TextBox
    Friend WithEvents CBox_menu_LAW As System.Windows.Forms.CheckBox
    Friend WithEvents CBox_menu_day As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_HS_M As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_HS_0F As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_HS_0B As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_HS_07 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_HS_03 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_HS_0D As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_HS_09 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_HS_05 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_HS_01 As System.Windows.Forms.TextBox
    Friend WithEvents CBox_隠しセクター_年月日 As System.Windows.Forms.CheckBox
    Friend WithEvents CBox_隠しセクター_メッセージ As System.Windows.Forms.CheckBox
End Class
End Namespace

Namespace SFメモリ書換2_カメレオン
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ROM読込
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ROM読込))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_CNT0D = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CNT0B = New System.Windows.Forms.RadioButton()
        Me.RadioButton_CNT09 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_R_リニア = New System.Windows.Forms.RadioButton()
        Me.RadioButton_R_BSX = New System.Windows.Forms.RadioButton()
        Me.RadioButton_R_スキップ = New System.Windows.Forms.RadioButton()
        Me.RadioButton_R_SRAMリニア = New System.Windows.Forms.RadioButton()
        Me.CheckBox_バイナル表示 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_R_SFC = New System.Windows.Forms.Label()
        Me.TextBox_SFC_R_SIZE = New System.Windows.Forms.TextBox()
        Me.TextBox_SFC_R_ADDR = New System.Windows.Forms.TextBox()
        Me.CheckBox_リストクリア = New System.Windows.Forms.CheckBox()
        Me.Button_読込 = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton_CNT0D)
        Me.GroupBox2.Controls.Add(Me.RadioButton_CNT0B)
        Me.GroupBox2.Controls.Add(Me.RadioButton_CNT09)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 85)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(232, 95)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "制御"
        '
        'RadioButton_CNT0D
        '
        Me.RadioButton_CNT0D.AutoSize = True
        Me.RadioButton_CNT0D.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_CNT0D.Location = New System.Drawing.Point(6, 62)
        Me.RadioButton_CNT0D.Name = "RadioButton_CNT0D"
        Me.RadioButton_CNT0D.Size = New System.Drawing.Size(143, 16)
        Me.RadioButton_CNT0D.TabIndex = 2
        Me.RadioButton_CNT0D.Text = "$0D [WCOR:1101] OE=L"
        Me.RadioButton_CNT0D.UseVisualStyleBackColor = True
        '
        'RadioButton_CNT0B
        '
        Me.RadioButton_CNT0B.AutoSize = True
        Me.RadioButton_CNT0B.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_CNT0B.Location = New System.Drawing.Point(6, 40)
        Me.RadioButton_CNT0B.Name = "RadioButton_CNT0B"
        Me.RadioButton_CNT0B.Size = New System.Drawing.Size(143, 16)
        Me.RadioButton_CNT0B.TabIndex = 1
        Me.RadioButton_CNT0B.Text = "$0B [WCOR:1011] CS=L"
        Me.RadioButton_CNT0B.UseVisualStyleBackColor = True
        '
        'RadioButton_CNT09
        '
        Me.RadioButton_CNT09.AutoSize = True
        Me.RadioButton_CNT09.Checked = True
        Me.RadioButton_CNT09.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadioButton_CNT09.Location = New System.Drawing.Point(7, 18)
        Me.RadioButton_CNT09.Name = "RadioButton_CNT09"
        Me.RadioButton_CNT09.Size = New System.Drawing.Size(185, 16)
        Me.RadioButton_CNT09.TabIndex = 0
        Me.RadioButton_CNT09.TabStop = True
        Me.RadioButton_CNT09.Text = "$09 [WCOR:1001] OE=L / CS=L"
        Me.RadioButton_CNT09.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton_R_リニア)
        Me.GroupBox1.Controls.Add(Me.RadioButton_R_BSX)
        Me.GroupBox1.Controls.Add(Me.RadioButton_R_スキップ)
        Me.GroupBox1.Controls.Add(Me.RadioButton_R_SRAMリニア)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(232, 67)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "モード"
        '
        'RadioButton_R_リニア
        '
        Me.RadioButton_R_リニア.AutoSize = True
        Me.RadioButton_R_リニア.Checked = True
        Me.RadioButton_R_リニア.Location = New System.Drawing.Point(7, 18)
        Me.RadioButton_R_リニア.Name = "RadioButton_R_リニア"
        Me.RadioButton_R_リニア.Size = New System.Drawing.Size(48, 16)
        Me.RadioButton_R_リニア.TabIndex = 5
        Me.RadioButton_R_リニア.TabStop = True
        Me.RadioButton_R_リニア.Text = "リニア"
        Me.RadioButton_R_リニア.UseVisualStyleBackColor = True
        '
        'RadioButton_R_BSX
        '
        Me.RadioButton_R_BSX.AutoSize = True
        Me.RadioButton_R_BSX.Location = New System.Drawing.Point(6, 40)
        Me.RadioButton_R_BSX.Name = "RadioButton_R_BSX"
        Me.RadioButton_R_BSX.Size = New System.Drawing.Size(51, 16)
        Me.RadioButton_R_BSX.TabIndex = 10
        Me.RadioButton_R_BSX.TabStop = True
        Me.RadioButton_R_BSX.Text = "BS-X"
        Me.RadioButton_R_BSX.UseVisualStyleBackColor = True
        '
        'RadioButton_R_スキップ
        '
        Me.RadioButton_R_スキップ.AutoSize = True
        Me.RadioButton_R_スキップ.Location = New System.Drawing.Point(61, 18)
        Me.RadioButton_R_スキップ.Name = "RadioButton_R_スキップ"
        Me.RadioButton_R_スキップ.Size = New System.Drawing.Size(163, 16)
        Me.RadioButton_R_スキップ.TabIndex = 6
        Me.RadioButton_R_スキップ.Text = "$10000スキップ(READ$8000)"
        Me.RadioButton_R_スキップ.UseVisualStyleBackColor = True
        '
        'RadioButton_R_SRAMリニア
        '
        Me.RadioButton_R_SRAMリニア.AutoSize = True
        Me.RadioButton_R_SRAMリニア.Location = New System.Drawing.Point(61, 40)
        Me.RadioButton_R_SRAMリニア.Name = "RadioButton_R_SRAMリニア"
        Me.RadioButton_R_SRAMリニア.Size = New System.Drawing.Size(163, 16)
        Me.RadioButton_R_SRAMリニア.TabIndex = 9
        Me.RadioButton_R_SRAMリニア.TabStop = True
        Me.RadioButton_R_SRAMリニア.Text = "$10000スキップ(READ$2000)"
        Me.RadioButton_R_SRAMリニア.UseVisualStyleBackColor = True
        '
        'CheckBox_バイナル表示
        '
        Me.CheckBox_バイナル表示.AutoSize = True
        Me.CheckBox_バイナル表示.Location = New System.Drawing.Point(90, 232)
        Me.CheckBox_バイナル表示.Name = "CheckBox_バイナル表示"
        Me.CheckBox_バイナル表示.Size = New System.Drawing.Size(87, 16)
        Me.CheckBox_バイナル表示.TabIndex = 21
        Me.CheckBox_バイナル表示.Text = "バイナル表示"
        Me.CheckBox_バイナル表示.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(136, 183)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 12)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "CRC :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(71, 183)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "SIZE"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 183)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "ADDR"
        '
        'Label_R_SFC
        '
        Me.Label_R_SFC.AutoSize = True
        Me.Label_R_SFC.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_R_SFC.Location = New System.Drawing.Point(177, 183)
        Me.Label_R_SFC.Name = "Label_R_SFC"
        Me.Label_R_SFC.Size = New System.Drawing.Size(53, 12)
        Me.Label_R_SFC.TabIndex = 17
        Me.Label_R_SFC.Text = "--------"
        '
        'TextBox_SFC_R_SIZE
        '
        Me.TextBox_SFC_R_SIZE.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_SFC_R_SIZE.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_SFC_R_SIZE.Location = New System.Drawing.Point(73, 198)
        Me.TextBox_SFC_R_SIZE.MaxLength = 6
        Me.TextBox_SFC_R_SIZE.Name = "TextBox_SFC_R_SIZE"
        Me.TextBox_SFC_R_SIZE.Size = New System.Drawing.Size(55, 19)
        Me.TextBox_SFC_R_SIZE.TabIndex = 16
        Me.TextBox_SFC_R_SIZE.Text = "200000"
        '
        'TextBox_SFC_R_ADDR
        '
        Me.TextBox_SFC_R_ADDR.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_SFC_R_ADDR.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_SFC_R_ADDR.Location = New System.Drawing.Point(12, 198)
        Me.TextBox_SFC_R_ADDR.MaxLength = 6
        Me.TextBox_SFC_R_ADDR.Name = "TextBox_SFC_R_ADDR"
        Me.TextBox_SFC_R_ADDR.Size = New System.Drawing.Size(55, 19)
        Me.TextBox_SFC_R_ADDR.TabIndex = 15
        Me.TextBox_SFC_R_ADDR.Text = "C00000"
        '
        'CheckBox_リストクリア
        '
        Me.CheckBox_リストクリア.AutoSize = True
        Me.CheckBox_リストクリア.Location = New System.Drawing.Point(12, 232)
        Me.CheckBox_リストクリア.Name = "CheckBox_リストクリア"
        Me.CheckBox_リストクリア.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox_リストクリア.TabIndex = 14
        Me.CheckBox_リストクリア.Text = "リストクリア"
        Me.CheckBox_リストクリア.UseVisualStyleBackColor = True
        '
        'Button_読込
        '
        Me.Button_読込.Location = New System.Drawing.Point(134, 196)
        Me.Button_読込.Name = "Button_読込"
        Me.Button_読込.Size = New System.Drawing.Size(110, 23)
        Me.Button_読込.TabIndex = 13
        Me.Button_読込.Text = "読込"
        Me.Button_読込.UseVisualStyleBackColor = True
        '
        'ROM読込
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(257, 259)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CheckBox_バイナル表示)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label_R_SFC)
        Me.Controls.Add(Me.TextBox_SFC_R_SIZE)
        Me.Controls.Add(Me.TextBox_SFC_R_ADDR)
        Me.Controls.Add(Me.CheckBox_リストクリア)
        Me.Controls.Add(Me.Button_読込)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ROM読込"
        Me.Text = "ROM読込"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_CNT0D As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_CNT0B As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_CNT09 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_R_リニア As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_R_BSX As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_R_スキップ As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_R_SRAMリニア As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox_バイナル表示 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_R_SFC As System.Windows.Forms.Label
    Friend WithEvents TextBox_SFC_R_SIZE As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_SFC_R_ADDR As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_リストクリア As System.Windows.Forms.CheckBox
    Friend WithEvents Button_読込 As System.Windows.Forms.Button
End Class
End Namespace

Namespace SFメモリ書換2_カメレオン
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class コピー品判定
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(コピー品判定))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label_出荷時間 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label_出荷日 = New System.Windows.Forms.Label()
        Me.Label_情報2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label_情報1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ListView_コピー品判定 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label_出荷時間)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label_出荷日)
        Me.GroupBox1.Controls.Add(Me.Label_情報2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label_情報1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(389, 39)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ブートセクター情報"
        '
        'Label_出荷時間
        '
        Me.Label_出荷時間.AutoSize = True
        Me.Label_出荷時間.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_出荷時間.Location = New System.Drawing.Point(329, 17)
        Me.Label_出荷時間.Name = "Label_出荷時間"
        Me.Label_出荷時間.Size = New System.Drawing.Size(53, 12)
        Me.Label_出荷時間.TabIndex = 6
        Me.Label_出荷時間.Text = "--:--:--"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 12)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "情報1："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(81, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 12)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "情報2："
        '
        'Label_出荷日
        '
        Me.Label_出荷日.AutoSize = True
        Me.Label_出荷日.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_出荷日.Location = New System.Drawing.Point(270, 17)
        Me.Label_出荷日.Name = "Label_出荷日"
        Me.Label_出荷日.Size = New System.Drawing.Size(53, 12)
        Me.Label_出荷日.TabIndex = 2
        Me.Label_出荷日.Text = "--/--/--"
        '
        'Label_情報2
        '
        Me.Label_情報2.AutoSize = True
        Me.Label_情報2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_情報2.Location = New System.Drawing.Point(128, 17)
        Me.Label_情報2.Name = "Label_情報2"
        Me.Label_情報2.Size = New System.Drawing.Size(17, 12)
        Me.Label_情報2.TabIndex = 5
        Me.Label_情報2.Text = "--"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(156, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "カセット生産日時："
        '
        'Label_情報1
        '
        Me.Label_情報1.AutoSize = True
        Me.Label_情報1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label_情報1.Location = New System.Drawing.Point(53, 18)
        Me.Label_情報1.Name = "Label_情報1"
        Me.Label_情報1.Size = New System.Drawing.Size(17, 12)
        Me.Label_情報1.TabIndex = 5
        Me.Label_情報1.Text = "--"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 217)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(704, 12)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "※「SFメモリ書換(パソファミ)」「SFメモリ書換2」で書き換えられたかを判定してい" & _
            "ます。他のアプリで書き換えられたものについては正確に判定できません。"
        '
        'ListView_コピー品判定
        '
        Me.ListView_コピー品判定.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader7, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.ListView_コピー品判定.FullRowSelect = True
        Me.ListView_コピー品判定.GridLines = True
        Me.ListView_コピー品判定.HideSelection = False
        Me.ListView_コピー品判定.Location = New System.Drawing.Point(12, 57)
        Me.ListView_コピー品判定.MultiSelect = False
        Me.ListView_コピー品判定.Name = "ListView_コピー品判定"
        Me.ListView_コピー品判定.Size = New System.Drawing.Size(932, 157)
        Me.ListView_コピー品判定.TabIndex = 7
        Me.ListView_コピー品判定.UseCompatibleStateImageBehavior = False
        Me.ListView_コピー品判定.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "No"
        Me.ColumnHeader1.Width = 30
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "タイトル"
        Me.ColumnHeader2.Width = 280
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "書換日"
        Me.ColumnHeader3.Width = 75
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "書換時間"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "書換店"
        Me.ColumnHeader5.Width = 65
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "判定"
        Me.ColumnHeader6.Width = 350
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Fブロック数"
        Me.ColumnHeader7.Width = 65
        '
        'コピー品判定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(955, 244)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListView_コピー品判定)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "コピー品判定"
        Me.Text = "SFメモリ コピー品判定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label_出荷時間 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label_出荷日 As System.Windows.Forms.Label
    Friend WithEvents Label_情報2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_情報1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ListView_コピー品判定 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
End Class
End Namespace

Namespace SFメモリ書換2
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ブートセクター情報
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ブートセクター情報))
        Me.ListView_ブートセクター = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label_出荷時間 = New System.Windows.Forms.Label()
        Me.Label_出荷日 = New System.Windows.Forms.Label()
        Me.Label_情報2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label_情報1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ListView_ブートセクター
        '
        Me.ListView_ブートセクター.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.ListView_ブートセクター.FullRowSelect = True
        Me.ListView_ブートセクター.GridLines = True
        Me.ListView_ブートセクター.HideSelection = False
        Me.ListView_ブートセクター.Location = New System.Drawing.Point(10, 31)
        Me.ListView_ブートセクター.MultiSelect = False
        Me.ListView_ブートセクター.Name = "ListView_ブートセクター"
        Me.ListView_ブートセクター.Size = New System.Drawing.Size(438, 159)
        Me.ListView_ブートセクター.TabIndex = 9
        Me.ListView_ブートセクター.UseCompatibleStateImageBehavior = False
        Me.ListView_ブートセクター.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "No"
        Me.ColumnHeader1.Width = 30
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Fブロック数"
        Me.ColumnHeader2.Width = 65
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Fブロック開始位置"
        Me.ColumnHeader3.Width = 105
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Bブロック数"
        Me.ColumnHeader4.Width = 65
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Bブロック開始位置"
        Me.ColumnHeader5.Width = 105
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "モード"
        '
        'Label_出荷時間
        '
        Me.Label_出荷時間.AutoSize = True
        Me.Label_出荷時間.Location = New System.Drawing.Point(311, 9)
        Me.Label_出荷時間.Name = "Label_出荷時間"
        Me.Label_出荷時間.Size = New System.Drawing.Size(45, 12)
        Me.Label_出荷時間.TabIndex = 2
        Me.Label_出荷時間.Text = "--:--:--"
        '
        'Label_出荷日
        '
        Me.Label_出荷日.AutoSize = True
        Me.Label_出荷日.Location = New System.Drawing.Point(254, 9)
        Me.Label_出荷日.Name = "Label_出荷日"
        Me.Label_出荷日.Size = New System.Drawing.Size(53, 12)
        Me.Label_出荷日.TabIndex = 3
        Me.Label_出荷日.Text = "--/--/--"
        '
        'Label_情報2
        '
        Me.Label_情報2.AutoSize = True
        Me.Label_情報2.Location = New System.Drawing.Point(128, 9)
        Me.Label_情報2.Name = "Label_情報2"
        Me.Label_情報2.Size = New System.Drawing.Size(17, 12)
        Me.Label_情報2.TabIndex = 4
        Me.Label_情報2.Text = "--"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(160, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 12)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "カセット生産日時："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(86, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "情報2："
        '
        'Label_情報1
        '
        Me.Label_情報1.AutoSize = True
        Me.Label_情報1.Location = New System.Drawing.Point(54, 9)
        Me.Label_情報1.Name = "Label_情報1"
        Me.Label_情報1.Size = New System.Drawing.Size(17, 12)
        Me.Label_情報1.TabIndex = 7
        Me.Label_情報1.Text = "--"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "情報1："
        '
        'ブートセクター情報
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(459, 199)
        Me.Controls.Add(Me.ListView_ブートセクター)
        Me.Controls.Add(Me.Label_出荷時間)
        Me.Controls.Add(Me.Label_出荷日)
        Me.Controls.Add(Me.Label_情報2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label_情報1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ブートセクター情報"
        Me.Text = "SFメモリ ブートセクター情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListView_ブートセクター As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label_出荷時間 As System.Windows.Forms.Label
    Friend WithEvents Label_出荷日 As System.Windows.Forms.Label
    Friend WithEvents Label_情報2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label_情報1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
End Namespace

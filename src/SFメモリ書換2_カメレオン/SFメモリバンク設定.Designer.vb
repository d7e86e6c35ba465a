Namespace SFメモリ書換2_カメレオン
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SFメモリバンク設定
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_SFM_DATA = New System.Windows.Forms.TextBox()
        Me.Button_設定 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "DATA"
        '
        'TextBox_SFM_DATA
        '
        Me.TextBox_SFM_DATA.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_SFM_DATA.Location = New System.Drawing.Point(12, 23)
        Me.TextBox_SFM_DATA.MaxLength = 2
        Me.TextBox_SFM_DATA.Name = "TextBox_SFM_DATA"
        Me.TextBox_SFM_DATA.Size = New System.Drawing.Size(38, 19)
        Me.TextBox_SFM_DATA.TabIndex = 4
        Me.TextBox_SFM_DATA.Text = "80"
        '
        'Button_設定
        '
        Me.Button_設定.Location = New System.Drawing.Point(56, 21)
        Me.Button_設定.Name = "Button_設定"
        Me.Button_設定.Size = New System.Drawing.Size(57, 23)
        Me.Button_設定.TabIndex = 3
        Me.Button_設定.Text = "設定"
        Me.Button_設定.UseVisualStyleBackColor = True
        '
        'SFメモリバンク設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(242, 58)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox_SFM_DATA)
        Me.Controls.Add(Me.Button_設定)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "SFメモリバンク設定"
        Me.Text = "SFメモリバンク設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox_SFM_DATA As TextBox
    Friend WithEvents Button_設定 As Button
End Class
End Namespace

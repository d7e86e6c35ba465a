' Reads a block of cartridge memory when the read button is clicked. It parses a hex start address
' and size, chooses a read mode and a control value from radio buttons, and passes them to
' ROM_SRAM読込. It can then dump the data, and it shows a CRC of ReadData in the status label.
' Choosing certain mode buttons pre-fills a default start address.
Namespace SFメモリ書換2
Public Class ROM読込
    Private Sub Button_読込_Click(sender As Object, e As EventArgs) _
        Handles Button_読込.Click
        Dim MODE As Integer
        Dim sfc_r_addr As Integer
        Dim sfc_r_size As Integer
        Dim WCOR As Integer
        Dim CRC As String

        'リストクリア
        If CheckBox_リストクリア.Checked = True Then
            Form1.ListView1.Items.Clear()
        End If

        ' The text is parsed as hex, so "C00000" becomes 12582912; empty or non-hex text is
        ' refused with a message, before anything is read.
        If Not Integer.TryParse(Trim(TextBox_SFC_R_ADDR.Text), Globalization.NumberStyles.HexNumber, Nothing, sfc_r_addr) OrElse
           Not Integer.TryParse(Trim(TextBox_SFC_R_SIZE.Text), Globalization.NumberStyles.HexNumber, Nothing, sfc_r_size) Then
            MsgBox("ADDRとSIZEを16進数で入力してください。", vbExclamation, "入力エラー")
            Exit Sub
        End If

        Label_R_SFC.Text = "読込中"
        ' Lets the label repaint with the busy text before the read blocks the UI thread.
        My.Application.DoEvents()

        ' If no mode button is checked, MODE keeps its default 0, the same value as the linear
        ' mode.
        If (RadioButton_R_リニア.Checked) Then
            '   リニア
            MODE = 0
        ElseIf (RadioButton_R_スキップ.Checked) Then
            '   $10000スキップ(read $8000)
            MODE = 1
        ElseIf (RadioButton_R_SRAMリニア.Checked) Then
            '   $10000スキップ　read $2000
            MODE = 2
        ElseIf (RadioButton_R_BSX.Checked) Then
            '   BS-X
            MODE = 3
        End If

        ' If none of these buttons is checked, WCOR stays 0, which is none of the three listed
        ' values.
        If (RadioButton_CNT09.Checked) Then
            '    OE=L / CS=L
            WCOR = &H9
        ElseIf (RadioButton_CNT0B.Checked) Then
            '    CS=L
            WCOR = &HB
        ElseIf (RadioButton_CNT0D.Checked) Then
            '    OE=L
            WCOR = &HD
        End If

        ROM_SRAM読込(MODE, sfc_r_addr, sfc_r_size, WCOR, 0)


        If (CheckBox_バイナル表示.Checked) Then
            ダンプ表示2(sfc_r_addr, sfc_r_size)
        End If

        ' The CRC is taken over ReadData from index 0 to its last index.
        CRC = CRC計算(ReadData, 0, ReadData.Length - 1)

        Label_R_SFC.Text = CRC

        'write log
        Dim arr(0) As String
        ' Adds an empty row as a separator in the log, then scrolls so it is visible.
        arr(0) = ""
        Form1.ListView1.Items.Add(New ListViewItem(arr))
        If (0 < Form1.ListView1.Items.Count) Then
            Form1.ListView1.EnsureVisible(Form1.ListView1.Items.Count - 1)
        End If
        カメレオン入出力ポート設定(&HE0)
    End Sub

    Private Sub RadioButton_R_SRAMリニア_CheckedChanged(sender As Object, e As EventArgs) _
        Handles RadioButton_R_SRAMリニア.CheckedChanged
        ' CheckedChanged fires on both check and uncheck, so the address is rewritten whenever the
        ' button is enabled, even when it is being cleared.
        If (RadioButton_R_SRAMリニア.Enabled) Then
            TextBox_SFC_R_ADDR.Text = "306000"
        End If
    End Sub

    Private Sub RadioButton_R_リニア_CheckedChanged(sender As Object, e As EventArgs) _
        Handles RadioButton_R_リニア.CheckedChanged
        If (RadioButton_R_リニア.Enabled) Then
            TextBox_SFC_R_ADDR.Text = "C00000"
        End If
    End Sub

    Private Sub RadioButton_R_BSX_CheckedChanged(sender As Object, e As EventArgs) _
        Handles RadioButton_R_BSX.CheckedChanged
        If (RadioButton_R_BSX.Enabled) Then
            TextBox_SFC_R_ADDR.Text = "105000"
        End If
    End Sub
End Class
End Namespace

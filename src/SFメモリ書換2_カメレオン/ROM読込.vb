' Reads a block of cartridge memory from a hex start address and size, using a read mode and a
' control value taken from radio buttons. After the read it may show a dump, shows a CRC of
' ReadData in the status label, and adds a blank row to Form1's list. Selecting a mode also
' presets the start address box.
Namespace SFメモリ書換2_カメレオン
Public Class ROM読込

    Private Sub Button_読込_Click(sender As Object, e As EventArgs) Handles Button_読込.Click

        '(1) リストクリアチェック
        If CheckBox_リストクリア.Checked = True Then
            '●リストクリア
            Form1.ListView1.Items.Clear()
        End If

        '(2) 読込開始アドレス & サイズ 取得
        Dim ADDR_FROM As Integer
        Dim SIZE As Integer
        ' Both boxes are parsed as hex with at most 6 digits, so FFFFFF fits in an Integer; empty
        ' or non-hex text is refused with a message, before any read.
        If Not Integer.TryParse(Trim(TextBox_SFC_R_ADDR.Text), Globalization.NumberStyles.HexNumber, Nothing, ADDR_FROM) OrElse
           Not Integer.TryParse(Trim(TextBox_SFC_R_SIZE.Text), Globalization.NumberStyles.HexNumber, Nothing, SIZE) Then
            MsgBox("ADDRとSIZEを16進数で入力してください。", vbExclamation, "入力エラー")
            Exit Sub
        End If


        Label_R_SFC.Text = "読込中"
        ' Lets the "読込中" text repaint before the read blocks the UI thread.
        My.Application.DoEvents()


        '(3) MODE
        Dim MODE As Integer
        ' If no mode button is checked, MODE keeps the Integer default of 0, the linear mode.
        If RadioButton_R_リニア.Checked = True Then
            MODE = 0
        ElseIf RadioButton_R_スキップ.Checked = True Then
            MODE = 1
        ElseIf RadioButton_R_SRAMリニア.Checked = True Then
            MODE = 2
        ElseIf RadioButton_R_BSX.Checked = True Then
            MODE = 3
        End If

        '(4) 制御処理 選択 (WCOR)
        Dim WCOR As Integer
        ' If no control button is checked, WCOR stays 0; otherwise it is 9, 11 or 13.
        If RadioButton_CNT09.Checked = True Then
            WCOR = &H9
        ElseIf RadioButton_CNT0B.Checked = True Then
            WCOR = &HB
        ElseIf RadioButton_CNT0D.Checked = True Then
            WCOR = &HD
        End If


        '(5) 読込処理
        ROM_SRAM読込(MODE, ADDR_FROM, SIZE, WCOR, 0)

        If CheckBox_バイナル表示.Checked = True Then
            ダンプ表示2(ADDR_FROM, SIZE)
        End If

        ' The CRC covers ReadData from index 0 through its last index.
        Dim CRC As String = CRC計算(ReadData, 0, ReadData.Length - 1)

        Label_R_SFC.Text = CRC


        Dim LISTCOLUMN(0) As String
        LISTCOLUMN(0) = ""
        ' A one-column empty row separates this read from later list entries.
        Call Form1.ListView1.Items.Add(New ListViewItem(LISTCOLUMN))
        If Form1.ListView1.Items.Count > 0 Then Form1.ListView1.EnsureVisible(Form1.ListView1.Items.Count - 1)

        Call カメレオン入出力ポート設定(&HE0)

    End Sub


    Private Sub RadioButton_R_SRAMリニア_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_R_SRAMリニア.CheckedChanged
        ' CheckedChanged fires on both checking and unchecking, so the address is preset whenever
        ' the button is enabled; the skip mode has no such handler and keeps the current address.
        If RadioButton_R_SRAMリニア.Enabled = True Then TextBox_SFC_R_ADDR.Text = "306000"
    End Sub

    Private Sub RadioButton_R_リニア_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_R_リニア.CheckedChanged
        If RadioButton_R_リニア.Enabled = True Then TextBox_SFC_R_ADDR.Text = "C00000"
    End Sub

    Private Sub RadioButton_R_BSX_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_R_BSX.CheckedChanged
        If RadioButton_R_BSX.Enabled = True Then TextBox_SFC_R_ADDR.Text = "105000"
    End Sub
End Class
End Namespace

' Reads or writes one cartridge save region through the adapter ports, using region settings
' picked from the selected tab and radio button. Both click handlers first call 情報取得 for six
' values (capacity, start, size, chip count, AVR value, SPC7110 code) and pass them to ROM_SRAM読込
' or SRAM_WRITE2. When the code is 4, a command with &H80 is sent to &H4890 before the transfer
' and one with &H0 after it. ReadData and WriteData are shared buffers, and the write path reads
' the region back into ReadData so the two CRC32 strings can be compared.
Namespace SFメモリ書換2_カメレオン
Public Class 特殊カセット読書
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim 情報(5) As Integer

        情報 = 情報取得()

        Dim 容量 As Integer = 情報(0)
        Dim 開始BS As Integer = 情報(1)
        Dim サイズBS As Integer = 情報(2)
        Dim AVR As Integer = 情報(4)
        Dim SPC7110 As Integer = 情報(5)

        Dim デーダ入力ポート設定 As Integer

        ' Only the third tab returns a code of 4, so the &H80 command and its closing &H0 command
        ' are sent only for those buttons.
        If SPC7110 = 4 Then
            デーダ入力ポート設定 = &HFF
            カメレオン入出力ポート設定(デーダ入力ポート設定)
            カメレオン制御ポート設定(&HF)
            One_Command(&H4890, &H80, 7, &HF)
        End If

        LIST_MSG("セーブデータ : 読込中")

        ' 読込実行
        My.Application.DoEvents()
        ' The result lands in ReadData, which the dump display, the CRC label and the optional
        ' save below all use.
        ROM_SRAM読込(容量, 開始BS, サイズBS, AVR, 0)

        If SPC7110 = 4 Then
            デーダ入力ポート設定 = &HFF
            カメレオン入出力ポート設定(デーダ入力ポート設定)
            カメレオン制御ポート設定(&HF)
            One_Command(&H4890, &H0, 7, &HF)
        End If

        ダンプ表示2(0, サイズBS)

        ' The end argument is an inclusive last index, so the CRC covers all of ReadData.
        Label_R_BS.Text = CRC計算(ReadData, 0, ReadData.Length - 1)

        If CheckBox_保存.Checked Then
            LIST_MSG("セーブデータ : 保存するファイル名を入力して下さい")
            ' The branch shows that ファイル保存 returns True when the file was saved and False when the
            ' dialog was cancelled.
            If ファイル保存(ReadData, "", "srmファイル|*.srm") Then
                LIST_MSG("セーブデータ : 保存完了")
            Else
                LIST_MSG("セーブデータ : 保存キャンセル")
            End If
        Else
            LIST_MSG("セーブデータ : 読込完了")
        End If

        LIST_MSG("")

        カセット交換ポート設定()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim 情報(5) As Integer

        情報 = 情報取得()

        Dim 容量 As Integer = 情報(0)
        Dim 開始BS As Integer = 情報(1)
        Dim サイズBS As Integer = 情報(2)
        Dim chip数 As Integer = 情報(3)
        Dim AVR As Integer = 情報(4)
        Dim SPC7110 As Integer = 情報(5)

        書き込むファイル("srmファイル|*.srm")

        ' Returning here when no file data was loaded means no port is configured and nothing is
        ' written.
        If ファイルデータ = False Then
            Exit Sub
        End If

        ' ReDim Preserve fits the file to exactly サイズBS bytes: with a 0x2000 region, a
        ' 0x10000-byte file keeps only its first 0x2000 bytes, and a shorter file is padded with
        ' zeros.
        ReDim Preserve WriteData(サイズBS - 1)


        Label_W_BS.Text = CRC計算(WriteData, 0, WriteData.Length - 1)

        LIST_MSG("セーブデータ：書込中")
        My.Application.DoEvents()

        Dim デーダ入力ポート設定 As Integer

        If SPC7110 = 4 Then
            デーダ入力ポート設定 = &HFF
            カメレオン入出力ポート設定(デーダ入力ポート設定)
            カメレオン制御ポート設定(&HF)
            One_Command(&H4890, &H80, 7, &HF)
        End If

        プログレスバー設定1(0, WriteData.Length - 1)

        ' The region is written and then read straight back, so the check below compares the bytes
        ' on the cartridge with the bytes sent.
        SRAM_WRITE2(容量, 開始BS, サイズBS, chip数, AVR)

        ROM_SRAM読込(容量, 開始BS, サイズBS, AVR, 0)

        Dim CRC, CRC1 As String

        CRC = CRC計算(WriteData, 0, WriteData.Length - 1)
        CRC1 = CRC計算(ReadData, 0, ReadData.Length - 1)

        ' A mismatch is still reported as finished, but the message is marked in red.
        If CRC = CRC1 Then
            LIST_MSG("セーブデータ：書込完了 [CRC32一致]")
        Else
            LIST_MSG("セーブデータ：書込完了 [CRC32不一致]")
            LIST_COLOR(Color.Red)
        End If

        LIST_MSG("")

        ' The &H0 command comes after the read-back, so verification also runs with the &H80
        ' setting still in effect.
        If SPC7110 = 4 Then
            デーダ入力ポート設定 = &HFF
            カメレオン入出力ポート設定(デーダ入力ポート設定)
            カメレオン制御ポート設定(&HF)
            One_Command(&H4890, &H0, 7, &HF)
        End If

        プログレスバー設定3()

        カセット交換ポート設定()
    End Sub

    ''' <summary>
    ''' The result is untyped, and all six entries stay 0 when no listed button on the selected tab
    ''' is checked.
    ''' </summary>
    Public Function 情報取得()
        Dim TB_情報(5) As Integer

        ' Each tab uses its own range of codes in entry 5: the first tab 0 or 1, the second 2 or
        ' 3, and the third 4.
        If Me.TabControl1.SelectedIndex = 0 Then
            If RButton1.Checked OrElse RButton2.Checked Then
                TB_情報(0) = &H1
                TB_情報(1) = &H700000
                TB_情報(2) = &H10000
                TB_情報(3) = &H1
                TB_情報(4) = &H9
                TB_情報(5) = 0
            ElseIf RButton3.Checked Then
                TB_情報(0) = &H1
                TB_情報(1) = &H700000
                TB_情報(2) = &H8000
                TB_情報(3) = &H1
                TB_情報(4) = &H9
                TB_情報(5) = 0
            ElseIf RButton4.Checked OrElse RButton5.Checked Then
                TB_情報(0) = &H2
                TB_情報(1) = &H306000
                TB_情報(2) = &H2000
                TB_情報(3) = &H3
                TB_情報(4) = &HB
                TB_情報(5) = 0
            ElseIf RButton6.Checked Then
                TB_情報(0) = &H2
                TB_情報(1) = &H306000
                TB_情報(2) = &H8000
                TB_情報(3) = &H3
                TB_情報(4) = &HB
                TB_情報(5) = 0
            ElseIf RButton7.Checked Then
                TB_情報(0) = &H1
                TB_情報(1) = &H400000
                TB_情報(2) = &H8000
                TB_情報(3) = &H1
                TB_情報(4) = &H9
                TB_情報(5) = 1
            ElseIf RButton8.Checked Then
                TB_情報(0) = &H1
                TB_情報(1) = &H400000
                TB_情報(2) = &H2000
                TB_情報(3) = &H1
                TB_情報(4) = &H9
                TB_情報(5) = 1
            ElseIf RButton9.Checked Then
                TB_情報(0) = &H3
                TB_情報(1) = &H105000
                TB_情報(2) = &H8000
                TB_情報(3) = &H1
                TB_情報(4) = &H9
                TB_情報(5) = 0
            End If

        ElseIf Me.TabControl1.SelectedIndex = 1 Then

            If RButton21.Checked OrElse RButton22.Checked Then
                TB_情報(0) = &H0
                TB_情報(1) = &H680000
                TB_情報(2) = &H1000
                TB_情報(3) = &H1
                TB_情報(4) = &H9
                TB_情報(5) = 2
            ElseIf RButton23.Checked Then
                TB_情報(0) = &H0
                TB_情報(1) = &H600000
                TB_情報(2) = &H2000
                TB_情報(3) = &H1
                TB_情報(4) = &H9
                TB_情報(5) = 3
            End If

        ElseIf Me.TabControl1.SelectedIndex = 2 Then

            If RButton31.Checked OrElse RButton32.Checked OrElse RButton33.Checked Then
                TB_情報(0) = &H2
                TB_情報(1) = &H306000
                TB_情報(2) = &H2000
                TB_情報(3) = &H1
                TB_情報(4) = &H9
                TB_情報(5) = 4
            End If

        End If

        情報取得 = TB_情報

    End Function


End Class
End Namespace

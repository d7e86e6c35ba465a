' Reads and writes the save data of the title picked in ListView_SFM_MENU through the board, and
' keeps the button captions showing the picked number. Both transfers use the row index as the
' index into Hideen_B_SIZE and Hideen_MODE, refuse a title whose block count is zero, and send 128
' plus that index with One_Command before moving data. The transfer size is the block count times
' &H800 bytes, and the mode flag picks one of two mode and address pairs. A read is done twice and
' the two CRC32 values of ReadData are compared; a write sends WriteData, reads it back into
' ReadData and compares CRC32 values. Once controls are disabled, each transfer ends by enabling
' them again and setting the ports for a cassette change.
Namespace SFメモリ書換2_カメレオン
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs if disposing the components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '-----------------------------------------
    'SRAM読込(SRAM→バッファに保存)
    '-----------------------------------------
    Private Sub Button_SRAM読込_Click(sender As System.Object, e As System.EventArgs) Handles Button_SRAM読込.Click
        Dim AF As String

        If ListView_SFM_MENU.SelectedItems.Count = 0 Then           '未選択の場合はエラー
            MsgBox("タイトルを選択してください。", vbExclamation + vbOKOnly, "選択エラー")
            Exit Sub
        End If

        ' Only the first selected item is used, and its row index doubles as the index into the
        ' Hideen arrays.
        Dim Select_No As Integer = ListView_SFM_MENU.SelectedItems(0).Index
        ' The trimmed second column is later handed to ファイル保存 as the file name.
        Dim Select_FILE As String = RTrim(ListView_SFM_MENU.Items(Select_No).SubItems(1).Text)     'タイトル名取得

        If Hideen_B_SIZE(Select_No) = 0 Then                        'セーブデータがない場合処理終了
            MsgBox("セーブデータがありません。(Bブロック=0)", vbExclamation + vbOKOnly, "セーブエラー")
            Exit Sub
        End If

        '-----------------------------------------------------
        '読込処理
        '-----------------------------------------------------
        Call イネーブル設定2(False)
        Call IO基本設定()
        ' The number sent is 128 plus the row index, so row 3 sends 131.
        Call One_Command(&H2400, 128 + Select_No, 15, 7)                '選択番号をBrawn32ボードに転送
        '-----------------------------------------------------
        Dim ByteSize As Integer = Hideen_B_SIZE(Select_No) * &H800
        Dim ROM_ADj As Integer                                          'ROM Adjust
        Dim MODE As Integer
        ' Only a mode value of 0 gives mode 0 at &H700000; any other value, 1 included, gives mode
        ' 2 at &H306000.
        If Hideen_MODE(Select_No) = 0 Then                              'MODE 0:SRAM(Msb) 1:EEP(Bit) 2:SRAM(Lsb)
            MODE = 0                                                    'MODE 0:SRAM(Msb) 1:EEP(Bit) 2:SRAM(Lsb)
            ROM_ADj = &H700000
        Else
            MODE = 2
            ROM_ADj = &H306000
        End If
        '-----------------------------------------------------
        LIST_MSG("セーブデータ：[No." & Select_No & "] 読込開始")        '読込開始
        LIST_COLOR(Drawing.Color.Blue)
        LIST_MSG("セーブデータ：読込中(1回目)")
        My.Application.DoEvents()
        ' The first CRC is taken before the second identical read overwrites ReadData, so the two
        ' reads can be compared.
        Call ROM_SRAM読込(MODE, ROM_ADj, ByteSize, 9, 0)
        Dim CRC As String = CRC計算(ReadData, 0, ReadData.Length - 1)     '（1回目）CRC32計算
        LIST_MSG("セーブデータ：読込中(2回目)")
        My.Application.DoEvents()
        Call ROM_SRAM読込(MODE, ROM_ADj, ByteSize, 9, 0)
        AF = CRC計算(ReadData, 0, ReadData.Length - 1)                    '（2回目）CRC32計算
        ' The dump shows the data from the second read.
        If CheckBox_ダンプ.Checked = True Then                            'ダンプ表示
            Call ダンプ表示2(0, ByteSize)
        End If
        Label_R_CRC.Text = AF                                             'CRC32表示
        Dim Chk As Boolean
        If CRC = AF Then
            LIST_MSG("セーブデータ：読込状況 [" & "読込OK 1回目と2回目のCRC32一致" & "]")
            ' Chk records a mismatch so that the save step below knows whether to ask first.
            Chk = False
        Else
            LIST_MSG("セーブデータ：読込状況 [" & "読込NG 1回目と2回目のCRC32不一致" & "]")
            LIST_COLOR(Drawing.Color.Red)
            Chk = True
        End If
        LIST_MSG("セーブデータ：[No." & Select_No & "] 読込完了")        '読込完了
        LIST_COLOR(Drawing.Color.Blue)
        LIST_MSG("")                                                      '空行

        If CheckBox_保存.Checked = True Then                      '自動保存するか
            ' A matching read is saved without asking, and the user is only asked on a CRC mismatch.
            Dim Msg As Integer = vbYes
            If Chk = True Then
                Msg = MsgBox("CRC32不一致です。" & vbCrLf &
                             "保存しますか？", vbQuestion + vbYesNo + vbCritical, "CRC32不一致")
            End If
            If Msg = vbYes Then
                ' The data saved is the buffer from the second read.
                Call ファイル保存(ReadData, Select_FILE, "srmファイル|*.srm")
            End If
        End If

        Call イネーブル設定2(True)
        Call カセット交換ポート設定()                                   '(IO設定処理)
    End Sub

    '-----------------------------------------
    'SRAM書込(バッファに保存したSRAMデータをSRAMへ上書き)
    '-----------------------------------------
    Private Sub Button_SRAM書込_Click(sender As System.Object, e As System.EventArgs) Handles Button_SRAM書込.Click
        If ListView_SFM_MENU.SelectedItems.Count = 0 Then           '未選択の場合はエラー
            MsgBox("タイトルを選択してください。", vbExclamation + vbOKOnly, "選択エラー")
            Exit Sub
        End If

        Dim Select_No As Integer = ListView_SFM_MENU.SelectedItems(0).Index
        If Hideen_B_SIZE(Select_No) = 0 Then                        'セーブデータがない場合処理終了
            MsgBox("セーブがありません。(Bブロック=0)", vbExclamation + vbOKOnly, "セーブエラー")
            Exit Sub
        End If

        '-----------------------------------------------------
        '書込処理
        '-----------------------------------------------------
        Call IO基本設定()                                           'PIC、Brawn32 ポートDIR設定
        ' Both device reads, at &HC00000 and at &HE00000, must succeed. Controls are not disabled
        ' yet, so a failure only needs the ports set back.
        If デバイス読込(&HC00000) = False Then                      '(IO読込処理)
            Call カセット交換ポート設定()                           '(IO設定処理)
            Exit Sub                                                '書込処理終了
        End If
        If デバイス読込(&HE00000) = False Then                      '(IO読込処理)
            Call カセット交換ポート設定()                           '(IO設定処理)
            Exit Sub                                                '書込処理終了
        End If
        '--------------------------------------------------------------------
        Call イネーブル設定2(False)
        Call IO基本設定()
        Call One_Command(&H2400, 128 + Select_No, 15, 7)                '選択番号をBrawn32ボードに転送
        '--------------------------------------------------------------------
        ReDim ReadData(0)
        ' The array has 65 elements, but only its first byte is sent.
        Dim Cmd_Bytes1() As Byte = New Byte(64) {}
        ' Ports go to output and control to 9, address &H8000 is set and the one command byte is
        ' sent. One byte is then read before the ports return to input and control to 15.
        Call カメレオン入出力ポート設定(&HFE)                             '出力設定 下位、上位 
        Call カメレオン制御ポート設定(9)
        Call アドレス設定(&H8000)
        Cmd_Bytes1(0) = &H40
        Call カメレオンコマンド書込(Cmd_Bytes1, 1)
        Call カメレオンデータ読取(ReadData, 1)
        Call カメレオン入出力ポート設定(&HFF)                             '入力設定 下位、上位
        Call カメレオン制御ポート設定(15)
        '--------------------------------------------------------------------
        Dim ByteSize As Integer = Hideen_B_SIZE(Select_No) * &H800
        Dim ROM_ADj As Integer                                          'ROM Adjust
        Dim MODE As Integer
        Dim CRC, CRC1 As String


        Call 書き込むファイル("srmファイル|*.srm")
        ' With no file loaded, the write ends here, before anything is sent to the cartridge, and
        ' the ports are set back for a cassette change.
        If ファイルデータ = False Then
            Call イネーブル設定2(True)
            Call カセット交換ポート設定()                               '(IO設定処理)
            Exit Sub
        End If

        '-----------------------------------------------------
        ReDim Preserve WriteData(ByteSize - 1)                          'ファイルサイズを切りが良いブロック単位にサイズ変更
        '-----------------------------------------------------
        Label_W_CRC.Text = CRC計算(WriteData, 0, WriteData.Length - 1)    '（1回目）CRC32計算
        ' WriteData has just been resized to ByteSize. A shorter file is padded with zero bytes
        ' and a longer one is cut off, so a 5000-byte file at 4 blocks grows to 8192 bytes. The
        ' CRC shown in Label_W_CRC covers that resized buffer.
        LIST_MSG("セーブデータ：[No." & Select_No & "] 書込開始")        '書込開始
        LIST_COLOR(Drawing.Color.Blue)
        LIST_MSG("セーブデータ：書込中")
        My.Application.DoEvents()
        ' The progress range runs from 0 to ByteSize minus 1, because WriteData now has exactly
        ' ByteSize bytes.
        Call プログレスバー設定1(0, WriteData.Length - 1)               'SRAM書込中表示
        '-------------------------------------------------------
        If Hideen_MODE(Select_No) = 0 Then                              'MODE 0:SRAM(Msb) 1:EEP(Bit) 2:SRAM(Lsb) 
            MODE = 0
            ROM_ADj = &H700000
        Else
            MODE = 2
            ROM_ADj = &H306000
        End If
        Call SRAM_WRITE2(MODE, ROM_ADj, ByteSize, 1, 9)

        LIST_MSG("セーブデータ：書込確認中")                            '書込確認中表示
        My.Application.DoEvents()
        ' The read-back replaces the single command byte in ReadData with ByteSize bytes from the
        ' cartridge.
        Call ROM_SRAM読込(MODE, ROM_ADj, ByteSize, 9, 0)
        CRC1 = CRC計算(WriteData, 0, WriteData.Length - 1)
        CRC = CRC計算(ReadData, 0, ReadData.Length - 1)                'CRC32計算
        ' The write counts as good only when the CRC of the resized WriteData equals the CRC of
        ' the data read back.
        If CRC1 = CRC Then
            LIST_MSG("セーブデータ：書込状況 [" & "書込OK CRC32一致" & "]")
        Else
            LIST_MSG("セーブデータ：書込状況 [" & "書込NG CRC32不一致" & "]")
            LIST_COLOR(Drawing.Color.Red)
        End If
        LIST_MSG("セーブデータ：[No." & Select_No & "] 書込完了")        '書込完了
        LIST_COLOR(Drawing.Color.Blue)
        LIST_MSG("")                                                      '空行
        Call プログレスバー設定3()                                        'SRAM書込終了表示
        Call イネーブル設定2(True)
        '--------------------------------------------------------------------
        Call カセット交換ポート設定()                                     '(IO設定処理)
    End Sub

    ' --------------------------------------------------------------
    '選択ゲームNO表示
    '---------------------------------------------------------------
    Private Sub ListView_SFM_MENU_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ListView_SFM_MENU.SelectedIndexChanged

        ' With an empty list the captions are left as they are.
        If ListView_SFM_MENU.Items.Count = 0 Then Exit Sub    ' メニューがない場合
        If ListView_SFM_MENU.SelectedItems.Count = 0 Then     ' メニュー未選択の場合
            ' With nothing selected, each caption shows a question mark in place of a number.
            Button_ROM吸出.Text = "[No.?] 吸い出し"
            Button_SRAM読込.Text = "[No.?] 読込"
            Button_SRAM書込.Text = "[No.?] 書込"
        Else                                                  ' メニューが選択された場合
            ' The caption number is the same row index that the read and write handlers send to
            ' the board.
            Dim Select_NO As Integer = ListView_SFM_MENU.SelectedItems(0).Index
            Button_ROM吸出.Text = "[No." & Select_NO & "] 吸い出し"
            Button_SRAM読込.Text = "[No." & Select_NO & "] 読込"
            Button_SRAM書込.Text = "[No." & Select_NO & "] 書込"
        End If

    End Sub

    Private Sub Button_プレビュー_Click(sender As System.Object, e As System.EventArgs) Handles Button_プレビュー.Click
        Dim pr As New ゲームリストプレビュー
        ' ShowDialog opens the preview as a modal dialog owned by this form and returns only when
        ' it is closed.
        pr.ShowDialog(Me)
    End Sub
End Class
End Namespace

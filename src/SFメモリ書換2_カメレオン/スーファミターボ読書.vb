' Reads a Sufami Turbo adapter's two cartridge slots, lists each slot's header details, and lets
' the user back up or restore the selected slot's save memory. The information button must run
' first: it fills SUFAMI_TURBO with each side's ROM and SRAM header bytes, and the read and write
' buttons depend on those bytes to size transfers and to reject empty slots. All transfers go
' through ROM_SRAM読込 or SRAM_WRITE2, with read results landing in the shared ReadData buffer.
Namespace SFメモリ書換2_カメレオン
Public Class スーファミターボ読書

    ''' <summary>
    ''' Row 0 is side A and row 1 is side B; column 0 holds the ROM header byte and column 1 the
    ''' SRAM header byte, with &amp;HFF marking an empty slot.
    ''' </summary>
    Dim SUFAMI_TURBO(1, 1) As Integer
    Private Sub Button_情報取得_Click(sender As Object, e As EventArgs) Handles Button_情報取得.Click
        Dim SIDE As String
        Dim TITLE As String
        Dim ID As String
        Dim ノーツ As String
        Dim ROM As String
        Dim SRAM As String
        Dim LSTITEM() As String

        ' Reads 256 bytes of the adapter's own header and checks its title, so a non-adapter
        ' cartridge stops here before any slot is probed.
        ROM_SRAM読込(0, &HFF00, 256, 9, 0)
        If SAV_ROM_TITLE(ReadData, &HC0, &H14) <> "ADD-ON BASE CASSETE  " Then
            MsgBox("スーファミターボのカセットをセットしてください。" & vbCrLf & "再度、「ゲーム情報取得」ボタンをクリックしてください。", MsgBoxStyle.Exclamation, "カセット認識エラー")
            カセット交換ポート設定()
            Exit Sub
        End If

        ' Side A's header sits at &H208000 and side B's at &H408000; each read replaces ReadData.
        ROM_SRAM読込(0, &H208000, 256, 9, 0)

        'A面情報取得
        '***********************************************************************************************************************************************
        If SAV_ROM_TITLE(ReadData, &H0, &HD) = "BANDAI SFC-ADX" Then
            SIDE = "A"
            TITLE = SAV_ROM_TITLE(ReadData, &H10, 13)
            ' Header bytes 48 to 50 each become two hex digits, so bytes 1, &HA and &H20 give
            ' "010A20".
            ID = Hex(ReadData(48)).PadLeft(2, "0"c) & Hex(ReadData(49)).PadLeft(2, "0"c) & Hex(ReadData(50)).PadLeft(2, "0"c)
            ノーツ = CStr(ReadData(51))
            ROM = CStr(ReadData(54)) & "M"
            ' The SRAM byte is shown times 16 with a K suffix, so a byte of 2 displays as "32K".
            SRAM = CStr(ReadData(55) * 16) & "K"
            SUFAMI_TURBO(0, 0) = ReadData(54)
            SUFAMI_TURBO(0, 1) = ReadData(55)
        Else
            SIDE = "A"
            TITLE = "(カセットなし)"
            ID = "------"
            ノーツ = "-"
            ROM = "-M"
            SRAM = "-K"
            ' &HFF is the empty-slot marker the read and write buttons test for.
            SUFAMI_TURBO(0, 0) = &HFF
            SUFAMI_TURBO(0, 1) = &HFF
        End If
        LSTITEM = {SIDE, TITLE, ID, ノーツ, ROM, SRAM}
        ListView1.Items.Add(New ListViewItem(LSTITEM))

        'B面情報取得
        '***********************************************************************************************************************************************
        ROM_SRAM読込(0, &H408000, 256, 9, 0)

        If SAV_ROM_TITLE(ReadData, &H0, &HD) = "BANDAI SFC-ADX" Then
            SIDE = "B"
            TITLE = SAV_ROM_TITLE(ReadData, &H10, 13)
            ID = Hex(ReadData(48)).PadLeft(2, "0"c) & Hex(ReadData(49)).PadLeft(2, "0"c) & Hex(ReadData(50)).PadLeft(2, "0"c)
            ノーツ = CStr(ReadData(51))
            ROM = CStr(ReadData(54)) & "M"
            SRAM = CStr(ReadData(55) * 16) & "K"

            SUFAMI_TURBO(1, 0) = ReadData(54)
            SUFAMI_TURBO(1, 1) = ReadData(55)
        Else
            SIDE = "B"
            TITLE = "(カセットなし)"
            ID = "------"
            ノーツ = "-"
            ROM = "-M"
            SRAM = "-K"
            SUFAMI_TURBO(1, 0) = &HFF
            SUFAMI_TURBO(1, 1) = &HFF
        End If
        LSTITEM = {SIDE, TITLE, ID, ノーツ, ROM, SRAM}
        ListView1.Items.Add(New ListViewItem(LSTITEM))
        '***********************************************************************************************************************************************
        Button_情報取得.Enabled = False
        Button_読込.Enabled = True
        Button_書込.Enabled = True
        ' Preselects side A so the read and write buttons have a selection by default.
        ListView1.Items(0).Selected = True
        ListView1.Select()
        カセット交換ポート設定()
    End Sub

    Private Sub Button_読込_Click(sender As Object, e As EventArgs) Handles Button_読込.Click
        Dim OFFSET As Integer
        Dim SRAM_NO As Integer
        Dim READ_SIZE As Integer
        Dim TITLE As String
        Dim SIDE As Integer

        If ListView1.SelectedItems.Count = 0 Then
            MsgBox("タイトルを選択してください。", MsgBoxStyle.Exclamation, "選択エラー")
            Exit Sub
        End If
        ' Rows were added A then B, so the row index doubles as the SUFAMI_TURBO row.
        SIDE = ListView1.SelectedItems(0).Index
        TITLE = ListView1.Items(SIDE).SubItems(1).Text
        ' Both the empty-slot marker and a zero SRAM size mean there is nothing to read.
        If SUFAMI_TURBO(SIDE, 1) = &HFF OrElse SUFAMI_TURBO(SIDE, 1) = 0 Then
            MsgBox("セーブがありません。(SRAM=0)", MsgBoxStyle.Exclamation, "セーブエラー")
            Exit Sub
        End If
        Label_ST_R_CRC.Text = "読込中"

        ' Each unit of the SRAM byte is 2048 bytes, so a byte of 2 reads 4096 bytes, matching the
        ' "32K" shown in the list.
        READ_SIZE = SUFAMI_TURBO(SIDE, 1) * 2048
        ' Side A's save memory is at &H608000 and side B's at &H708000, both using SRAM_NO 1.
        If SIDE = 0 Then
            SRAM_NO = 1
            OFFSET = &H608000
        Else
            SRAM_NO = 1
            OFFSET = &H708000
        End If


        LIST_MSG("セーブデータ : 読込中")
        ' Lets the status label and message repaint before the blocking read begins.
        My.Application.DoEvents()
        ROM_SRAM読込(SRAM_NO, OFFSET, READ_SIZE, 9, 0)
        ダンプ表示2(0, READ_SIZE)
        ' The CRC covers all of ReadData, as just filled by the save read.
        Label_ST_R_CRC.Text = CRC計算(ReadData, 0, ReadData.Length - 1)
        If CheckBox_保存.Checked = True Then
            LIST_MSG("セーブデータ : 保存するファイル名を入力して下さい")
            ' The slot's title is passed as the file name to save under.
            If ファイル保存(ReadData, TITLE, "srmファイル|*.srm") = True Then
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

    Private Sub Button_書込_Click(sender As Object, e As EventArgs) Handles Button_書込.Click
        Dim OFFSET As Integer
        Dim SRAM_NO As Integer
        Dim SIDE As Integer
        Dim WRITE_SIZE As Integer
        Dim RTC(64) As Byte
        Dim MSG As String
        Dim CHECKCRC As String
        Dim READCRC As String

        MSG = "書込を開始しますか？"
        ' The confirmation comes before the selection and size checks.
        If MsgBox(MSG, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "書込み開始") = MsgBoxResult.No Then
            Exit Sub
        End If
        If ListView1.SelectedItems.Count = 0 Then
            MsgBox("タイトルを選択してください。", MsgBoxStyle.Exclamation, "選択エラー")
            Exit Sub
        End If
        SIDE = ListView1.SelectedItems(0).Index
        If SUFAMI_TURBO(SIDE, 1) = &HFF OrElse SUFAMI_TURBO(SIDE, 1) = 0 Then
            MsgBox("セーブがありません。(SRAM=0)", MsgBoxStyle.Exclamation, "セーブエラー")
            Exit Sub
        End If

        WRITE_SIZE = SUFAMI_TURBO(SIDE, 1) * 2048

        Call 書き込むファイル("srmファイル|*.srm")

        If ファイルデータ = False Then
            Exit Sub
        End If
        ' Truncates or zero-pads the loaded file to exactly the slot size, so an 8192-byte file
        ' written to a slot with SRAM byte 2 keeps only its first 4096 bytes.
        ReDim Preserve WriteData(WRITE_SIZE - 1)

        Label_ST_W_CRC.Text = CRC計算(WriteData, 0, WriteData.Length - 1)
        LIST_MSG("セーブデータ：書込中")
        My.Application.DoEvents()

        プログレスバー設定1(0, WriteData.Length - 1)
        'SAVデータ書込
        If SIDE = 0 Then
            SRAM_NO = 1
            OFFSET = &H608000
        Else
            SRAM_NO = 1
            OFFSET = &H708000
        End If
        SRAM_WRITE2(SRAM_NO, OFFSET, WRITE_SIZE, 1, 9)

        ' Reads the same range back and compares CRCs of what was sent and what came back; a
        ' mismatch turns the message red.
        ROM_SRAM読込(SRAM_NO, OFFSET, WRITE_SIZE, 9, 0)
        CHECKCRC = CRC計算(WriteData, 0, WriteData.Length - 1)
        READCRC = CRC計算(ReadData, 0, ReadData.Length - 1)
        If CHECKCRC = READCRC Then
            LIST_MSG("セーブデータ：書込完了 [CRC32一致]")
        Else
            LIST_MSG("セーブデータ：書込完了 [CRC32不一致]")
            LIST_COLOR(Color.Red)
        End If
        LIST_MSG("")
        プログレスバー設定3()
        カセット交換ポート設定()
    End Sub
End Class
End Namespace

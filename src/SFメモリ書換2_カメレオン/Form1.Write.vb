Namespace SFメモリ書換2_カメレオン
Partial Public Class Form1
    Inherits Form

#Region "SFメモリカード書換"
    ''' <summary>
    ''' Builds one flash image for an SF memory cartridge from the ROMs set in consecutive slots,
    ''' fills the two 256-byte hidden boot sectors, then writes everything and verifies each stage
    ''' by reading it back and comparing CRC32 strings. The click handler lays the slot ROMs into
    ''' SFM_FILE_CONB at block offsets taken from Hidden_Sector(slot, 1), which BS_ROM_SIZE fills
    ''' and クリア resets; マルチメニュー then writes per-slot entries into the menu program and 隠しセクター builds
    ''' the boot sectors from the same Hidden_Sector rows. フラッシュ書込み and SRAMクリア record pass or fail
    ''' in CRC判定, which 書き換えCRC判定 reports. The clear buttons enable and disable the slot controls so
    ''' slots are filled and cleared strictly in order.
    ''' </summary>
    Private Sub Button_書換_Click(sender As Object, e As EventArgs) Handles Button_書換.Click
        ' Slot 0 must hold a ROM; without it nothing is built or written.
        If ROM_SET(0) = False Then
            MsgBox("「MENU / 0」にROMファイルをセットして下さい。", MsgBoxStyle.Exclamation, "ROMファイルエラー")
            Exit Sub
        End If

        If MsgBox("SFメモリを書き換えますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question,
               "書き換え") = vbNo Then
            Exit Sub
        End If

        'セットされたROMを順に配置(各スロットは前のスロットのFブロック数の合計から)
        Dim CUNT As Integer = 0
        ' The scan stops at the first unset slot, so any ROM after a gap is ignored. With slots 0
        ' to 2 set and F blocks 2, 1, 1, the loop ends with CUNT = 3 and F_TOTAL = 4.
        Dim F_TOTAL As Integer = 0
        Do While CUNT <= 7 AndAlso ROM_SET(CUNT)
            F_TOTAL += Hidden_Sector(CUNT, 1)
            CUNT += 1
        Loop
        ' The image is F_TOTAL blocks of 0x80000 bytes each; F_TOTAL = 4 gives 0x200000 bytes. An
        ' F_TOTAL of 0 gives an empty array.
        ReDim SFM_FILE_CONB(F_TOTAL * &H80000 - 1)
        ' The 0xFF fill becomes the padding between the end of each ROM and the start of the next
        ' slot's block.
        For i As Integer = 0 To SFM_FILE_CONB.Length - 1
            SFM_FILE_CONB(i) = &HFF
        Next
        Dim F_ADDR As Integer = 0
        For i As Integer = 0 To CUNT - 1
            Dim ROM_FILE() As Byte = CType(SMC_ROM_FILE(i), Byte())
            ' Array.Copy throws if a ROM is longer than the space left in the image, so each ROM
            ' must fit in the blocks counted for it.
            Array.Copy(ROM_FILE, 0, SFM_FILE_CONB, F_ADDR, ROM_FILE.Length)
            ' The offset moves by the slot's block count, not by the ROM length: slot 0 with 2
            ' blocks puts slot 1 at 0x100000.
            F_ADDR += Hidden_Sector(i, 1) * &H80000
        Next

        ' Menu entries are patched only when more than one ROM is set; a single ROM goes out
        ' unchanged.
        If CUNT > 1 Then
            マルチメニュー(CUNT)
        End If
        隠しセクター(CUNT)

        '書込設定
        If My.Settings.h_s_p_TF = True Then
            ' These settings must be applied after 隠しセクター, because that call resets the whole
            ' sector. Each setting is parsed as hex into the odd bytes 1, 3 … 0xF; "1A" gives
            ' 0x1A, and a value that is not hex or is above FF makes CByte throw.
            Dim HS_P() As String = {My.Settings.h_s_p_01, My.Settings.h_s_p_03, My.Settings.h_s_p_05, My.Settings.h_s_p_07,
                                    My.Settings.h_s_p_09, My.Settings.h_s_p_0B, My.Settings.h_s_p_0D, My.Settings.h_s_p_0F}
            For i As Integer = 0 To 7
                Hidden_Sector_C0(1 + i * 2) = CByte("&H" & HS_P(i))
            Next
        End If
        If My.Settings.h_s_MSG_TF = True Then
            ' The message is encoded with code page 932 and resized to exactly 16 bytes: a shorter
            ' message is zero-padded, and a longer one loses everything after byte 16. It replaces
            ' the fixed bytes at 0xF0 to 0xFF.
            Dim HS_MSG() As Byte = System.Text.Encoding.GetEncoding(932).GetBytes(My.Settings.h_s_MSG_ST)
            ReDim Preserve HS_MSG(15)
            Array.Copy(HS_MSG, 0, Hidden_Sector_C0, &HF0, 16)
        End If
        ' This runs after マルチメニュー and writes 5 bytes at 0x601D4 in each entry's 0x2000-byte area,
        ' slot 0 included. Each byte is the code of the first character of one setting, which must
        ' be at most 255 for CByte.
        If My.Settings.menu_law_TF = True AndAlso CUNT > 1 Then
            Dim LAW() As String = {My.Settings.menu_law_0, My.Settings.menu_law_1, My.Settings.menu_law_2, My.Settings.menu_law_3, My.Settings.menu_law_4}
            For i As Integer = 0 To CUNT - 1
                For i2 As Integer = 0 To 4
                    SFM_FILE_CONB(&H601D4 + i * &H2000 + i2) = CByte(AscW(LAW(i2)))
                Next
            Next
        End If

        'メニュー/セクター保存(書き込まない)
        If メニュー保存 = True Then
            ' Save mode stores the first 0x80000 bytes of the image and the C0 boot sector as
            ' files, then returns before the device is touched. The image must be at least 0x80000
            ' bytes long, which needs F_TOTAL of 1 or more.
            Dim MENU_FILE(&H7FFFF) As Byte
            Array.Copy(SFM_FILE_CONB, 0, MENU_FILE, 0, MENU_FILE.Length)
            ファイル保存(MENU_FILE, "MENU PROGRAM", "smcファイル|*.smc")
            ファイル保存(Hidden_Sector_C0, "ブートセクター", "")
            Exit Sub
        End If

        ボタンイネーブル(False)

        LIST_MSG("■SFメモリ 書換開始")
        LIST_MSG("")

        フラッシュ書込み(SFM_FILE_CONB, Hidden_Sector_C0, Hidden_Sector_E0, True)

        ' フラッシュ書込み sets this flag when the cartridge cannot be read. In that case the SRAM clear
        ' and the CRC judgement are skipped, and only the buttons are re-enabled.
        If カセット認識エラー = True Then
            ボタンイネーブル(True)
            Exit Sub
        End If

        ' The SRAM clear runs only after a flash write has started, and it fills CRC判定(4).
        SRAMクリア()

        LIST_MSG("")
        書き換えCRC判定("正常に書き換えられました")
        LIST_MSG("")
        LIST_MSG("■SFメモリ 書換終了")
        LIST_MSG("")

        ボタンイネーブル(True)
    End Sub
#End Region

    '復号処理
    Public Function BS_ROM_SIZE(ByVal ROM_FILE() As Byte, ByVal ADDR As Integer, ByVal INDEX As Integer)
        ' Groups the size byte by how many bits are set: exactly one bit gives 1Mbit, two bits
        ' give 2Mbit, four bits give 4Mbit, and 0xFF gives 8Mbit. Any other value, such as 0 or a
        ' byte with three bits set, is reported as unknown but still counted as 2 blocks. For
        ' example, 0x0C has two bits and gives 1 block. The function has no declared return type,
        ' so it returns a String typed as Object.
        Select Case ROM_FILE(ADDR)
            Case Is = 1, 2, 4, 8, 16, 32, 64, 128
                Hidden_Sector(INDEX, 1) = 1 '隠しセクター.数
                Return "1 (1Mbit)"
            Case Is = 3, 5, 6, 9, 10, 12, 17, 18, 20, 24, 33, 34, 36, 40, 48, 65, 66, 68, 72, 80, 96, 129, 130, 132, 136, 144, 160, 192
                Hidden_Sector(INDEX, 1) = 1 '隠しセクター.数
                Return "1 (2Mbit)"
            Case Is = 15, 23, 27, 29, 30, 39, 43, 45, 46, 51, 53, 54, 57, 58, 60, 71, 75, 77, 78, 83, 85, 86, 89, 90, 92, 99, 101, 102, 105, 106, 108, 113, 114, 116, 120, 135, 139, 141, 142, 147, 149, 150, 153, 154, 156, 163, 165, 166, 169, 170, 172, 177, 178, 180, 184, 195, 197, 198, 201, 202, 204, 209, 210, 212, 216, 225, 226, 228, 232, 240
                Hidden_Sector(INDEX, 1) = 1 '隠しセクター.数
                Return "1 (4Mbit)"
            Case Is = 255
                Hidden_Sector(INDEX, 1) = 2 '隠しセクター.数
                Return "2 (8Mbit)"
            Case Else
                Hidden_Sector(INDEX, 1) = 2 '隠しセクター.数
                Return "不明"
        End Select
    End Function

    '書換で使用
    Public Function BSROM_SMC_SIZE(ByVal ROM_FILE() As Byte, ByVal ADDR As Integer) As Byte
        ' Uses the same bit-count groups as BS_ROM_SIZE and returns 7, 8, 9 or 10. An unknown
        ' value gets the same 10 as 0xFF.
        Select Case ROM_FILE(ADDR)
            Case Is = 1, 2, 4, 8, 16, 32, 64, 128   '1Mbit
                Return 7
            Case Is = 3, 5, 6, 9, 10, 12, 17, 18, 20, 24, 33, 34, 36, 40, 48, 65, 66, 68, 72, 80, 96, 129, 130, 132, 136, 144, 160, 192    '2Mbit
                Return 8
            Case Is = 15, 23, 27, 29, 30, 39, 43, 45, 46, 51, 53, 54, 57, 58, 60, 71, 75, 77, 78, 83, 85, 86, 89, 90, 92, 99, 101, 102, 105, 106, 108, 113, 114, 116, 120, 135, 139, 141, 142, 147, 149, 150, 153, 154, 156, 163, 165, 166, 169, 170, 172, 177, 178, 180, 184, 195, 197, 198, 201, 202, 204, 209, 210, 212, 216, 225, 226, 228, 232, 240   '4Mbit
                Return 9
            Case Is = 255
                Return 10
            Case Else
                Return 10
        End Select
    End Function

    Public Function SNES_SRAM_SIZE(ByVal ROM_FILE() As Byte, ByVal ADDR As Integer, ByVal INDEX As Integer) As String
        ' Maps the byte n from 1 to 7 to 2^(n−1) B blocks, so 5 gives 16. A value of 0, or any
        ' value above 7, gives 0 blocks.
        Select Case ROM_FILE(ADDR)
            Case Is = &H0
                Hidden_Sector(INDEX, 2) = 0 '隠しセクター.数
                Return "0 (0Kbit)"
            Case Is = &H1
                Hidden_Sector(INDEX, 2) = 1 '隠しセクター.数
                Return "1 (16Kbit)"
            Case Is = &H2
                Hidden_Sector(INDEX, 2) = 2 '隠しセクター.数
                Return "2 (32Kbit)"
            Case Is = &H3
                Hidden_Sector(INDEX, 2) = 4 '隠しセクター.数
                Return "4 (64Kbit)"
            Case Is = &H4
                Hidden_Sector(INDEX, 2) = 8 '隠しセクター.数
                Return "8 (128Kbit)"
            Case Is = &H5
                Hidden_Sector(INDEX, 2) = 16 '隠しセクター.数
                Return "16 (256Kbit)"
            Case Is = &H6
                Hidden_Sector(INDEX, 2) = 32 '隠しセクター.数
                Return "32 (512Kbit)"
            Case Is = &H7
                Hidden_Sector(INDEX, 2) = 64 '隠しセクター.数
                Return "64 (1024Kbit)"
            Case Else
                Hidden_Sector(INDEX, 2) = 0 '隠しセクター.数
                Return "0 (0Kbit)"
        End Select
    End Function

    Public Sub 品番(ByVal ROM_FILE() As Byte, ByVal ADDR1 As Integer, ByVal ADDR2 As Integer, ByVal INDEX As Integer)
        Dim i As Integer

        ' The four game-code bytes are copied only when the marker byte is 0x33; otherwise the
        ' slot's code is zeroed. マルチメニュー later writes these bytes after "SHVC-" in the menu entry.
        If ROM_FILE(ADDR1) = &H33 Then
            For i = 0 To 4 - 1
                SMC_GAME_CODE(INDEX, i) = ROM_FILE(ADDR2 + i)
            Next i
        Else
            For i = 0 To 4 - 1
                SMC_GAME_CODE(INDEX, i) = &H0
            Next i
        End If
    End Sub

    Public Function メニュー確認(ByVal INDEX As Integer) As Boolean
        メニュー確認 = True
        ' Slot 0 is never checked. Any other slot needs slot 0's title to match "MENU PROGRAM"
        ' padded with spaces to 21 characters. On a mismatch the slot is cleared and False is
        ' returned.
        If INDEX > 0 Then
            If Me.Label_TITLE0.Text <> "MENU PROGRAM         " Then
                MsgBox("複数書き込む場合は、" & vbCrLf & "「MENU / 0」に「マルチメニュー(MENU PROGRAM)」のROMファイルをセットして下さい。", MsgBoxStyle.Exclamation, "MENU PROGRAM エラー")
                クリア(INDEX)
                メニュー確認 = False
            End If
        End If
    End Function

    '全てのファイルチェックサム
    Public Function SUM_MANU_C(ByVal ROMDATA() As Byte, ByVal SIZE As Integer)
        ' Sums every byte into an Integer. Even a 4 MiB file of 0xFF totals about 1.07e9, which
        ' stays inside the Int32 range.
        Dim B_FILE_TOTAL As Integer
        Dim B_FILE_SUB As Integer
        Dim i, i2 As Integer

        For i = 0 To ROMDATA.Length - 1
            B_FILE_TOTAL += ROMDATA(i)
        Next i
        B_FILE_SUB = B_FILE_TOTAL
        B_FILE_TOTAL = 0
        ' For these sizes a tail range is summed again so that the total matches an image mirrored
        ' up to a power of two. For 786432 (0xC0000), bytes 0x80000–0xBFFFF are added once more,
        ' as if the image were 1 MiB. ROMDATA must be at least SIZE bytes long, and any other size
        ' uses the plain sum only.
        Select Case SIZE
            Case Is = 786432      '0.75MB
                For i = 524288 To &HBFFFF
                    B_FILE_TOTAL += ROMDATA(i)
                Next i
                B_FILE_SUB += B_FILE_TOTAL
            Case Is = 1310720    '1.25MB
                ' B_FILE_TOTAL keeps growing across all three passes and is added once, so
                ' 0x100000–0x13FFFF counts four times in all. This brings 0x140000 bytes up to an
                ' effective 0x200000; the 2.5MB case works the same way, reaching 0x400000.
                For i2 = 0 To 2
                    For i = 1048576 To &H13FFFF
                        B_FILE_TOTAL += ROMDATA(i)
                    Next i
                Next i2
                B_FILE_SUB += B_FILE_TOTAL
            Case Is = 1572864     '1.5MB
                For i = 1048576 To &H17FFFF
                    B_FILE_TOTAL += ROMDATA(i)
                Next i
                B_FILE_SUB += B_FILE_TOTAL
            Case Is = 2621440    '2.5MB
                For i2 = 0 To 2
                    For i = 2097152 To &H27FFFF
                        B_FILE_TOTAL += ROMDATA(i)
                    Next i
                Next i2
                B_FILE_SUB += B_FILE_TOTAL
            Case Is = 3145728     '3.0MB
                For i = 2097152 To &H2FFFFF
                    B_FILE_TOTAL += ROMDATA(i)
                Next i
                B_FILE_SUB += B_FILE_TOTAL
            Case Is = 3670016     '3.5MB
                For i = 3145728 To &H37FFFF
                    B_FILE_TOTAL += ROMDATA(i)
                Next i
                B_FILE_SUB += B_FILE_TOTAL
        End Select
        ' 0x1FE is added and only the low 16 bits are kept; a sum of 0x12345 becomes 0x2543. The
        ' result is returned high byte first as {0x25, 0x43}, because >> binds tighter than And.
        B_FILE_SUB = (B_FILE_SUB + &H1FE) And &HFFFF
        Return {CByte(B_FILE_SUB >> 8 And 255), CByte(B_FILE_SUB And 255)}
    End Function

#Region "SFメモリカード書換.クリア処理"
    ''' <summary>
    ''' Each slot's clear button passes its own slot number to the shared routine.
    ''' </summary>
    Private Sub Button_クリア0_Click(sender As Object, e As EventArgs) Handles Button_クリア0.Click
        クリア_ボタン(0)
    End Sub

    Private Sub Button_クリア1_Click(sender As Object, e As EventArgs) Handles Button_クリア1.Click
        クリア_ボタン(1)
    End Sub

    Private Sub Button_クリア2_Click(sender As Object, e As EventArgs) Handles Button_クリア2.Click
        クリア_ボタン(2)
    End Sub

    Private Sub Button_クリア3_Click(sender As Object, e As EventArgs) Handles Button_クリア3.Click
        クリア_ボタン(3)
    End Sub

    Private Sub Button_クリア4_Click(sender As Object, e As EventArgs) Handles Button_クリア4.Click
        クリア_ボタン(4)
    End Sub

    Private Sub Button_クリア5_Click(sender As Object, e As EventArgs) Handles Button_クリア5.Click
        クリア_ボタン(5)
    End Sub

    Private Sub Button_クリア6_Click(sender As Object, e As EventArgs) Handles Button_クリア6.Click
        クリア_ボタン(6)
    End Sub

    Private Sub Button_クリア7_Click(sender As Object, e As EventArgs) Handles Button_クリア7.Click
        クリア_ボタン(7)
    End Sub

    ''' <summary>
    ''' Clears from slot 7 down to 0. The order matters because each call enables the clear button
    ''' of the slot before it and disables the slot after it. Going downward leaves slot 0 open for
    ''' dropping and slot 1 disabled.
    ''' </summary>
    Private Sub Button_オールクリア_Click(sender As Object, e As EventArgs) Handles Button_オールクリア.Click
        Dim i As Integer
        For i = 0 To 7
            クリア_ボタン(7 - i)
        Next i
    End Sub

    ''' <summary>
    ''' Resets only the displayed texts and the slot's Hidden_Sector row. ROM_SET and the slot's ROM
    ''' array are left as they are. TextBox_bitmap(0) is never filled in Form1_Load, so slot 0's
    ''' bitmap box must be skipped.
    ''' </summary>
    Sub クリア(ByVal INDEX As Integer)
        TB_ROMFILE_NAME(INDEX).Text = ""                        'ROMファイル名消去
        If INDEX > 0 Then TextBox_bitmap(INDEX).Text = ""       'ビットマップ消去（MENU/0は除く）
        Label_TITLE(INDEX).Text = "---------------------"       'ROMタイトル消去
        Label_MODE(INDEX).Text = "-----"                        'ROM用途消去
        Label_ROMSIZE(INDEX).Text = "-"                         'ROM容量消去
        Label_SRAMSIZE(INDEX).Text = "-"                        'SRAM容量消去
        ' The ROM and SRAM totals are reset only when slot 0 is cleared.
        If INDEX = 0 Then
            Me.Label_ROMTOTAL.Text = "-/8"                      'ROM容量（合計）消去
            Me.Label_SRAMTOTAL.Text = "-/16"                    'SRAM容量（合計）消去
        End If

        Hidden_Sector(INDEX, 0) = 0 '隠しセクター.数
        Hidden_Sector(INDEX, 1) = 0 '隠しセクター.数
        Hidden_Sector(INDEX, 2) = 0 '隠しセクター.数
    End Sub

    Sub クリア_ボタン(ByVal INDEX As Integer)
        ' The cleared slot becomes the only one that accepts drops, and the slot after it is
        ' disabled. This keeps the set slots contiguous, which the scan in Button_書換_Click relies
        ' on.
        If INDEX = 0 Then
            クリア(INDEX)
            Button_クリア(INDEX).Enabled = False
            TB_ROMFILE_NAME(INDEX).Enabled = True
            TB_ROMFILE_NAME(INDEX + 1).Enabled = False
            TB_ROMFILE_NAME(INDEX).AllowDrop = True
            TB_ROMFILE_NAME(INDEX + 1).AllowDrop = False
            TextBox_bitmap(INDEX + 1).Enabled = False
            ROM_SET(INDEX) = False
        End If
        ' Slots 1 to 6 also enable the previous slot's clear button, so that slot becomes the next
        ' one that can be cleared.
        If INDEX >= 1 AndAlso INDEX <= 6 Then
            クリア(INDEX)
            Button_クリア(INDEX - 1).Enabled = True
            Button_クリア(INDEX).Enabled = False
            TB_ROMFILE_NAME(INDEX).Enabled = True
            TB_ROMFILE_NAME(INDEX + 1).Enabled = False
            TB_ROMFILE_NAME(INDEX).AllowDrop = True
            TB_ROMFILE_NAME(INDEX + 1).AllowDrop = False
            TextBox_bitmap(INDEX + 1).Enabled = False
            ROM_SET(INDEX) = False
            F_Bブロック数(INDEX - 1)
        End If
        ' Slot 7 has no following slot, so INDEX + 1 would be out of range. Its own bitmap box is
        ' enabled instead.
        If INDEX = 7 Then
            クリア(INDEX)
            Button_クリア(INDEX - 1).Enabled = True
            Button_クリア(INDEX).Enabled = False
            TB_ROMFILE_NAME(INDEX).Enabled = True
            TB_ROMFILE_NAME(INDEX).AllowDrop = True
            TextBox_bitmap(INDEX).Enabled = True
            ROM_SET(INDEX) = False
            F_Bブロック数(INDEX - 1)
        End If
    End Sub

    Sub ビットマップクリア(ByVal INDEX As Integer)
        TextBox_bitmap(INDEX).Text = ""       'ビットマップ消去
    End Sub

#End Region

#Region "書き換えCRC判定"
    Public Sub 書き換えCRC判定(ByVal STR As String)
        ' Success needs all five flags to be True. フラッシュ書込み sets every flag to True at its start,
        ' so a stage that never runs, such as the E00000 write for an image of 2 MiB or less,
        ' counts as passed.
        If CRC判定(0) = True AndAlso CRC判定(1) = True AndAlso CRC判定(2) = True AndAlso CRC判定(3) = True AndAlso CRC判定(4) = True Then
            LIST_MSG("判定：" & STR & "(全てのCRC32が一致)")
        Else
            If CRC判定(0) = False Then
                LIST_MSG("判定：C00000 ブートセクターのCRC32が不一致です")
                LIST_COLOR(Color.Red)
            End If
            If CRC判定(1) = False Then
                LIST_MSG("判定：E00000 ブートセクターのCRC32が不一致です")
                LIST_COLOR(Color.Red)
            End If
            If CRC判定(2) = False Then
                LIST_MSG("判定：C00000 データセクターのCRC32が不一致です")
                LIST_COLOR(Color.Red)
            End If
            If CRC判定(3) = False Then
                LIST_MSG("判定：E00000 データセクターのCRC32が不一致です")
                LIST_COLOR(Color.Red)
            End If
            If CRC判定(4) = False Then
                LIST_MSG("判定：セーブデセクターのCRC32が不一致です")
                LIST_COLOR(Color.Red)
            End If
        End If
    End Sub
#End Region

    Sub フラッシュ書込み(ByVal W_FILE() As Byte, ByVal SEC_C0() As Byte, ByVal SEC_E0() As Byte, ByVal SEC_E0_BO As Boolean)

        カセット認識エラー = False
        ' The flags start as passed, and only a failed comparison in the stages below clears one.
        CRC判定(0) = True
        CRC判定(1) = True
        CRC判定(2) = True
        CRC判定(3) = True
        CRC判定(4) = True

        通番号(0) = "1"    '通し番号
        ' 通番号(1) is the label printed after the "/" in each log line: an image over 0x200000 bytes
        ' with the E0 sector gives "14", and an image of 2 MiB or less without it gives "08".
        If W_FILE.Length > &H200000 Then          '2Mbyteより大きい場合
            If SEC_E0_BO = True Then      'E00000セクターに後半部分書き込み
                通番号(1) = "14"   '通し番号
            Else                    'C00000セクターに後半部分書き込み
                通番号(1) = "12"
            End If
        Else                            '2Mbyte以下場合
            If SEC_E0_BO = True Then      'E00000セクターに後半部分書き込み
                通番号(1) = "10"   '通し番号
            Else                    'C00000セクターに後半部分書き込み
                通番号(1) = "08"
            End If
        End If

        IO基本設定()
#Region ".隠しセクター復旧.C00000(Hidden Sector)クリア"
        ' If the cartridge cannot be read, nothing is written. The error flag is set for the
        ' caller, and the ports are reset by カセット交換ポート設定.
        If デバイス読込(&HC00000) = False Then
            カセット交換ポート設定()
            カセット認識エラー = True
            Exit Sub
        End If
        LIST_MSG("No    ADR    SECTOR 処理内容")
        LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " C00000 ブート 書込中")
        隠しセクター書込(SEC_C0, &HC00000)           '隠しセクター書き込み（C00000）
        隠しセクター読込(&HC00000)
        Dim UP_MSG As String
        ' ReadData is shared and is replaced by every read call, so its CRC must be taken right
        ' after the matching 隠しセクター読込 or ROM_SRAM読込 call.
        UP_MSG = CRC計算(SEC_C0, 0, SEC_C0.Length - 1)
        Dim DL_MSG As String
        DL_MSG = CRC計算(ReadData, 0, ReadData.Length - 1)
        If UP_MSG = DL_MSG Then
            LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " C00000 ブート 書込完了 [CRC32一致]")
            CRC判定(0) = True
        Else
            LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " C00000 ブート 書込完了 [CRC32不一致]")
            LIST_COLOR(Color.Red)
            CRC判定(0) = False
        End If
#End Region

#Region ".隠しセクター復旧.E00000"
        ' The E00000 boot sector is written only when asked for; otherwise CRC判定(1) stays True.
        If SEC_E0_BO = True Then
            LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " E00000 ブート 書込中")
            ' IO基本設定 and the device check run again before the second address.
            IO基本設定()
            If デバイス読込(&HE00000) = False Then
                カセット交換ポート設定()
                カセット認識エラー = True
                Exit Sub
            End If
            隠しセクター書込(SEC_E0, &HE00000)  '隠しセクター書き込み（E00000）
            隠しセクター読込(&HE00000)
            UP_MSG = CRC計算(SEC_E0, 0, SEC_E0.Length - 1)
            DL_MSG = CRC計算(ReadData, 0, ReadData.Length - 1)
            If UP_MSG = DL_MSG Then
                LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " E00000 ブート 書込完了 [CRC32一致]")
                CRC判定(1) = True
            Else
                LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " E00000 ブート 書込完了 [CRC32不一致]")
                LIST_COLOR(Color.Red)
                CRC判定(1) = False
            End If
        End If
#End Region

        Dim W_FILE_00() As Byte
        Dim W_FILE_E0() As Byte
        ' The image is split at 0x200000: the first 2 MiB go to C00000 and the rest to E00000. A
        ' 0x300000-byte image gives 0x200000 bytes plus 0x100000 bytes.
        If W_FILE.Length > &H200000 Then          '2Mbyteより大きい場合
            ReDim W_FILE_00(&H1FFFFF)                   'C00000セクター書き込み用
            ReDim W_FILE_E0(W_FILE.Length - &H200000 - 1)     'E00000セクター書き込み用
            Array.Copy(W_FILE, 0, W_FILE_00, 0, &H200000)
            Array.Copy(W_FILE, &H200000, W_FILE_E0, 0, W_FILE_E0.Length)
        Else                                                '2Mbyte以下場合
            ReDim W_FILE_00(W_FILE.Length - 1)                  'C00000セクター書き込み用
            ' A one-byte placeholder, written only when the image is larger than 2 MiB, which is
            ' not the case in this branch.
            ReDim W_FILE_E0(0)                                  'E00000セクター書き込み用（ダミー）
            Array.Copy(W_FILE, 0, W_FILE_00, 0, W_FILE_00.Length)
        End If

        プログレスバー設定1(0, W_FILE.Length - 1)
        SFM書込(W_FILE_00, &HC00000)
        ' Lets the form repaint between the long write and the read-back.
        My.Application.DoEvents()
        ' The read-back length equals the written part, so both CRCs cover the same bytes.
        ROM_SRAM読込(&H0, &HC00000, W_FILE_00.Length, 9, 0)      'ROM読込(CRC判定)
        UP_MSG = CRC計算(W_FILE_00, 0, W_FILE_00.Length - 1)
        DL_MSG = CRC計算(ReadData, 0, ReadData.Length - 1)
        If UP_MSG = DL_MSG Then
            LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " C00000 データ 書込完了 [CRC32一致]")
            CRC判定(2) = True
        Else
            LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " C00000 データ 書込完了 [CRC32不一致]")
            LIST_COLOR(Color.Red)
            CRC判定(2) = False
        End If

        ' The second half is written and verified only when it exists; otherwise CRC判定(3) stays
        ' True.
        If W_FILE.Length > &H200000 Then          '2Mbyteより大きい場合
            SFM書込(W_FILE_E0, &HE00000)
            My.Application.DoEvents()
            ROM_SRAM読込(&H0, &HE00000, W_FILE_E0.Length, 9, 0)      'ROM読込(CRC判定)
            UP_MSG = CRC計算(W_FILE_E0, 0, W_FILE_E0.Length - 1)
            DL_MSG = CRC計算(ReadData, 0, ReadData.Length - 1)
            If UP_MSG = DL_MSG Then
                LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " E00000 データ 書込完了 [CRC32一致]")
                CRC判定(3) = True
            Else
                LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " E00000 データ 書込完了 [CRC32不一致]")
                LIST_COLOR(Color.Red)
                CRC判定(3) = False
            End If
        End If
        プログレスバー設定3()
        カセット交換ポート設定()
    End Sub

    Sub SRAMクリア()
        ' ReDim gives a new array of 0x8000 zero bytes. That zeroed WriteData is what the
        ' read-back CRC is compared against.
        ReDim WriteData(&H7FFF)
        LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " 7E0000 セーブ クリア中")        'SRAMデータをクリア
        My.Application.DoEvents()
        プログレスバー設定1(0, WriteData.Length - 1)
        ' The write and the read-back use the same address and length, so the two CRCs cover the
        ' same range.
        SRAM_WRITE2(&H2, &H306000, &H8000, &H1, 9)
        ROM_SRAM読込(&H2, &H306000, &H8000, 9, 0)      'ROM読込(CRC判定)
        '----CRC32チェック-----
        Dim UP_MSG As String
        UP_MSG = CRC計算(WriteData, 0, WriteData.Length - 1)
        Dim DL_MSG As String
        DL_MSG = CRC計算(ReadData, 0, ReadData.Length - 1)
        If UP_MSG = DL_MSG Then
            LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " 7E0000 セーブ クリア完了 [CRC32一致]")
            CRC判定(4) = True
        Else
            LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " 7E0000 セーブ クリア完了 [CRC32不一致]")
            LIST_COLOR(Color.Red)
            CRC判定(4) = False
        End If
        プログレスバー設定3()
        カセット交換ポート設定()
    End Sub

    '隠しセクター
    Public Sub 隠しセクター(ByVal CUNT As Integer)
        Dim i As Integer
        ' Both sectors start as all 0xFF. The C0 sector then gets fixed bytes at the odd offsets 1
        ' to 0xF, while the even offsets 0, 2, 4 and 6 of each 8-byte slot entry are filled below.
        For i = 0 To 256 - 1
            Hidden_Sector_C0(i) = &HFF
            Hidden_Sector_E0(i) = &HFF
        Next i
        Hidden_Sector_C0(&H1) = &H11
        Hidden_Sector_C0(&H3) = &H22
        Hidden_Sector_C0(&H5) = &H99
        Hidden_Sector_C0(&H7) = &H12
        Hidden_Sector_C0(&H9) = &H31
        Hidden_Sector_C0(&HB) = &H23
        Hidden_Sector_C0(&HD) = &H59
        Hidden_Sector_C0(&HF) = &H59

        '隠しセクター計算
        Dim i2, Bブロック, Fブロック, MODE As Integer
        Dim ByteStr3, ByteStr2_2, ByteStr1_2, ByteStr0_2 As String
        Dim b3, b1, b0, X As Integer
        For i = 0 To CUNT - 1
            ' Hidden_Sector row columns: 0 is the mode, 1 is the F block count, and 2 is the B
            ' block count.
            Bブロック = Hidden_Sector(i, 2)      'b5 - b2   SRAM size
            Fブロック = Hidden_Sector(i, 1)     'b7 - b5   ROM size(Mbit)
            MODE = Hidden_Sector(i, 0)     'byte0 b1 - b0   1:LoROM 2:HiROM

            '-- byte3 --
            'b9 - b8   contains number of sectors.
            'b7 - b5   ROM size(Mbit)
            'b2 - b0   unknown(code writes 111).
            ByteStr3 = "0"

            '-- byte2 --
            'b7 - b6   boot data(flash / sram)
            'b5 - b2   SRAM size(Mbit, must be one bit on 4 / nibble)
            'b1 - b0   unknown(code writes 01 or 11).
            If Bブロック = 0 Then
                ' B blocks map to two bits: 0 gives 11, 1 gives 00, 2 to 4 give 01, and anything
                ' larger gives 10.
                ByteStr2_2 = "11"
            ElseIf Bブロック = 1 Then
                ByteStr2_2 = "00"
            ElseIf Bブロック >= 2 AndAlso Bブロック <= 4 Then
                '2,4
                ByteStr2_2 = "01"
            ElseIf Bブロック >= 5 AndAlso Bブロック <= 16 Then
                '8,16
                ByteStr2_2 = "10"
            Else
                ByteStr2_2 = "10"
            End If

            '-- byte1 --
            'b7 - b5   ROM size(Mbit)
            'b4 - b2   game specific(never set)
            'b1 - b0   type of save type(unknown unused by bios)
            If Fブロック = 1 Then
                ' F blocks 1 to 8 map to the three bits F − 1; any other count gives 000.
                ByteStr1_2 = "000"
            ElseIf Fブロック = 2 Then
                ByteStr1_2 = "001"
            ElseIf Fブロック = 3 Then
                ByteStr1_2 = "010"
            ElseIf Fブロック = 4 Then
                ByteStr1_2 = "011"
            ElseIf Fブロック = 5 Then
                ByteStr1_2 = "100"
            ElseIf Fブロック = 6 Then
                ByteStr1_2 = "101"
            ElseIf Fブロック = 7 Then
                ByteStr1_2 = "110"
            ElseIf Fブロック = 8 Then
                ByteStr1_2 = "111"
            Else
                ByteStr1_2 = "000"
            End If

            '-- byte0 --
            'b7 - b6   unknown(code writes 00 or 01)
            'b5 - b2   game-specific(supported configuration / ROM type bits)
            'b1 - b0   contains number of sectors.
            If MODE = 1 Then
                ByteStr0_2 = "00"
            ElseIf MODE = 2 Then
                ByteStr0_2 = "01"
            Else
                ByteStr0_2 = "00"
            End If

            ' The eight bits are mode (2), a fixed 0, F (3) and B (2). For MODE 2, F 2 and B 0
            ' this is "01"&"0"&"001"&"11" = 01000111 = 0x47.
            b3 = Convert.ToInt32(ByteStr0_2 & ByteStr3 & ByteStr1_2 & ByteStr2_2, 2)

            ' A slot with no B blocks gets 0xAA in both bytes. Otherwise the pair depends on MODE
            ' 1 or 2.
            If Bブロック = 0 Then
                b1 = &HAA
                b0 = &HAA
            Else
                If (MODE = 1) AndAlso (Bブロック > 0) Then
                    b1 = &H29
                    b0 = &H4A
                ElseIf (MODE = 2) AndAlso (Bブロック > 0) Then
                    b1 = &H61
                    b0 = &HA5
                End If
            End If

            ' X holds the slot's starting position, with the sum of earlier F blocks in the high
            ' nibble and the low nibble of the earlier B blocks in the low nibble. After slots
            ' with F 2, 1 and B 0, 4, slot 2 gets 0x30 + 4 = 0x34.
            If i = 0 Then
                X = 0       'C00000〜
            Else
                Dim F開始, B開始 As Integer
                F開始 = 0
                B開始 = 0
                For i2 = 0 To i - 1
                    F開始 = F開始 + Hidden_Sector(i2, 1)
                    B開始 = B開始 + Hidden_Sector(i2, 2)
                Next i2
                X = (F開始 << 4) + (B開始 And &HF)
            End If

            ' Each slot uses 8 bytes at even offsets, so eight slots fill 0x00 to 0x3F and leave
            ' the odd bytes set above.
            Hidden_Sector_C0(0 + i * 8) = CByte(b3)
            Hidden_Sector_C0(2 + i * 8) = CByte(b1)
            Hidden_Sector_C0(4 + i * 8) = CByte(b0)
            Hidden_Sector_C0(6 + i * 8) = CByte(X)
        Next i
        ' Fixed bytes at 0xF0 to 0xFF. Button_書換_Click may replace them with the message from the
        ' settings.
        Hidden_Sector_C0(&HF0) = &H83
        Hidden_Sector_C0(&HF1) = &H52
        Hidden_Sector_C0(&HF2) = &H83
        Hidden_Sector_C0(&HF3) = &H73
        Hidden_Sector_C0(&HF4) = &H81
        Hidden_Sector_C0(&HF5) = &H5B
        Hidden_Sector_C0(&HF6) = &H95
        Hidden_Sector_C0(&HF7) = &H69
        Hidden_Sector_C0(&HF8) = &H82
        Hidden_Sector_C0(&HF9) = &HC5
        Hidden_Sector_C0(&HFA) = &H82
        Hidden_Sector_C0(&HFB) = &HB7
        Hidden_Sector_C0(&HFC) = &H81
        Hidden_Sector_C0(&HFD) = &H49
        Hidden_Sector_C0(&HFE) = &H81
        Hidden_Sector_C0(&HFF) = &H49
        ' The E0 sector stays 0xFF except for three two-byte pairs.
        Hidden_Sector_E0(&H92) = &H55
        Hidden_Sector_E0(&H93) = &H0
        Hidden_Sector_E0(&HA6) = &H55
        Hidden_Sector_E0(&HA7) = &H0
        Hidden_Sector_E0(&HB6) = &H55
        Hidden_Sector_E0(&HB7) = &H0
    End Sub

    'マルチメニュー
    Public Sub マルチメニュー(ByVal CUNT As Integer)

        ' INDEX_MENU runs first while the first entry byte is still 0xFF.
        If SFM_FILE_CONB(&H60000) = &HFF Then
            INDEX_MENU()
        End If
        Dim i As Integer
        ' Each menu entry is 0x2000 bytes, with slot i at 0x60000 + i × 0x2000. The areas for
        ' slots 1 to 7 are reset to 0xFF so a removed slot leaves no old entry, and slot 0's area
        ' is not touched.
        For i = &H62000 To &H6FFFF
            SFM_FILE_CONB(i) = &HFF
        Next i
        For i = 1 To CUNT - 1
            ' Entry bytes 0 to 4 hold the slot number, the F start, the B start, F blocks × 4, and
            ' 0. Slot 1 after a slot with F 2 and B 0, with its own F of 1, gets 1, 2, 0, 4, 0.
            SFM_FILE_CONB(&H60000 + i * &H2000) = CByte(i)
            Dim i2, i3, F開始, B開始 As Integer
            F開始 = 0
            B開始 = 0
            For i2 = 0 To i - 1
                F開始 = F開始 + Hidden_Sector(i2, 1)
                B開始 = B開始 + Hidden_Sector(i2, 2)
            Next i2
            SFM_FILE_CONB(&H60001 + i * &H2000) = CByte(F開始)
            SFM_FILE_CONB(&H60002 + i * &H2000) = CByte(B開始)
            SFM_FILE_CONB(&H60003 + i * &H2000) = CByte(Hidden_Sector(i, 1) * 4)
            SFM_FILE_CONB(&H60004 + i * &H2000) = 0
            ' 16 × 16 = 256 does not fit in byte 5, so 16 B blocks are written as 0 followed by 1.
            ' Smaller counts go to byte 5 as B × 16, so 4 gives 0x40 followed by 0.
            If Hidden_Sector(i, 2) = 16 Then
                SFM_FILE_CONB(&H60005 + i * &H2000) = 0
                SFM_FILE_CONB(&H60006 + i * &H2000) = 1
            Else
                SFM_FILE_CONB(&H60005 + i * &H2000) = CByte(Hidden_Sector(i, 2) * 16)
                SFM_FILE_CONB(&H60006 + i * &H2000) = 0
            End If
            ' Bytes 0x07 to 0x12 spell "SHVC-", the four game-code bytes, "-" and two spaces.
            SFM_FILE_CONB(&H60007 + i * &H2000) = CByte(AscW("S"))
            SFM_FILE_CONB(&H60008 + i * &H2000) = CByte(AscW("H"))
            SFM_FILE_CONB(&H60009 + i * &H2000) = CByte(AscW("V"))
            SFM_FILE_CONB(&H6000A + i * &H2000) = CByte(AscW("C"))
            SFM_FILE_CONB(&H6000B + i * &H2000) = CByte(AscW("-"))
            For i3 = 0 To 3
                SFM_FILE_CONB(&H6000C + i3 + i * &H2000) = SMC_GAME_CODE(i, i3)
            Next i3
            SFM_FILE_CONB(&H60010 + i * &H2000) = CByte(AscW("-"))
            SFM_FILE_CONB(&H60011 + i * &H2000) = CByte(AscW(" "))
            SFM_FILE_CONB(&H60012 + i * &H2000) = CByte(AscW(" "))
            Dim i4, i5 As Integer
            ' The text area is 0x13 to 0x3E, 44 bytes. Shift_JIS text longer than that spills past
            ' 0x3E, and that part is zeroed by the next loop, so only the first 44 bytes remain.
            For i4 = 0 To 43
                SFM_FILE_CONB(&H60013 + i * &H2000 + i4) = 0
            Next i4
            Dim B_FILE() As Byte
            B_FILE = System.Text.Encoding.GetEncoding("sjis").GetBytes(TextBox_bitmap(i).Text)
            For i5 = 0 To B_FILE.Length - 1
                SFM_FILE_CONB(&H60013 + i * &H2000 + i5) = B_FILE(i5)
            Next i5
            ' 0x180 bytes starting at 0x3F are zeroed. That is 16 steps of the 24-byte advance of
            ' i6 below.
            For i4 = 0 To &H17F
                SFM_FILE_CONB(&H6003F + i4 + i * &H2000) = 0
            Next i4
            Dim i6, i7 As Integer
            i6 = 0
            For i7 = 0 To B_FILE.Length - 1
                ' Bytes up to 0x80 and 0xA0 to 0xDF are handled as single-byte characters. Other
                ' bytes start two-byte characters, using the offset and lead byte of their range
                ' or mode 3. The trail byte is skipped by changing i7 inside the For loop.
                If B_FILE(i7) <= &H80 OrElse (B_FILE(i7) >= &HA0 AndAlso B_FILE(i7) <= &HDF) Then
                    'ビットマップ換算
                    ビットマップ配列(1, B_FILE, SFM_FILE_CONB, i6, i, i7, 0, 0)
                ElseIf B_FILE(i7) >= &H81 AndAlso B_FILE(i7) <= &H9F Then
                    '$8140-$9FFC
                    ビットマップ配列(2, B_FILE, SFM_FILE_CONB, i6, i, i7, &H1800, &H81)
                    i7 = i7 + 1
                ElseIf B_FILE(i7) >= &HE0 AndAlso B_FILE(i7) <= &HEA Then
                    '$E040-EAA4
                    ビットマップ配列(2, B_FILE, SFM_FILE_CONB, i6, i, i7, &H24600, &HE0)
                    i7 = i7 + 1
                ElseIf B_FILE(i7) = &HFA Then
                    '$FA40〜
                    ビットマップ配列(2, B_FILE, SFM_FILE_CONB, i6, i, i7, &H30C00, &HFA)
                    i7 = i7 + 1
                Else
                    ビットマップ配列(3, B_FILE, SFM_FILE_CONB, i6, i, i7, 0, 0)
                    i7 = i7 + 1
                End If
                ' Each character, whether one byte or two, moves the position by 24.
                i6 = i6 + 24
            Next i7
            Call 書換日(i)
        Next i
    End Sub

End Class
End Namespace

' Loads one cartridge image into one of eight form slots (index 0-7). 読込 strips a 512-byte copier
' header and rejects sizes that are not 4096-byte multiples or fall outside 128 KiB to 4 MiB. It
' then looks for a usable SNES internal header at 0x7FC0 (LoROM) or 0xFFC0 (HiROM). For an
' accepted image, helpers such as SNES_ROM_TITLE, SNES_ROM_MODE and SNES_ROM_SIZE2 fill the slot's
' labels and record map mode and block counts in Hidden_Sector; BS-style and hand-entered headers
' are first rewritten into the byte array with a recomputed checksum. ブロック数処理 then calls F_Bブロック数
' to check the F and B block totals for slots 0 through the current one, and on success marks
' ROM_SET and moves input on to the next slot. Failure paths call クリア for the slot, and block or
' chip failures also recompute totals for the slots before it.
Namespace SFメモリ書換2_カメレオン
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Hidden_Sector---------------
    '0  ROMのメモリマッピングモード 1:LoROM 2:HiROM
    '1  ROMサイズ(Fブロック数)
    '2  RAMサイズ(Bブロック数)
    '-------------------------Index 0-7
    'SMC_GAME_CODE-----------------
    '0  SMC_GAME_CODE　
    '1  SMC_GAME_CODE　
    '2  SMC_GAME_CODE　
    '3  SMC_GAME_CODE　
    '-------------------------Index 0-7
    'ROM_SET---------------
    '0   ROMが存在するか
    '-------------------------Index 0-7

    Public Sub 読込(ByRef ROM_FILE() As Byte, ByVal INDEX As Integer)
        'ファイル名
        TB_ROMFILE_NAME(INDEX).Text = System.IO.Path.GetFileName(FILENAME(INDEX))

        'BITMAP
        If INDEX > 0 Then
            ' Slots other than 0 also get a bitmap caption: the file name without its extension,
            ' cut to its first 16 characters. For example, "ABCDEFGHIJKLMNOPQR.sfc" gives
            ' "ABCDEFGHIJKLMNOP".
            Dim File_NO_Ext As String = System.IO.Path.GetFileNameWithoutExtension(FILENAME(INDEX))
            If File_NO_Ext.Length > 16 Then
                TextBox_bitmap(INDEX).Text = File_NO_Ext.Substring(0, 16)
            Else
                TextBox_bitmap(INDEX).Text = File_NO_Ext
            End If
        End If
        'テキストボックスの表示-----------------------------------------

        'SMC/Game Doctor/SF ヘッダ(512Byte)の分の処理
        If ROM_FILE.Length Mod 4096 = 512 Then

            ' A copier header leaves the length 512 above a 4096 multiple: 1,048,576 + 512 =
            ' 1,049,088 has remainder 512. An upper bound of Length - 513 makes the copy Length -
            ' 512 bytes long, which is everything after the header.
            Dim 配列1A(ROM_FILE.Length - 513) As Byte
            For ai As Integer = 512 To ROM_FILE.Length - 1
                配列1A(ai - 512) = ROM_FILE(ai)
            Next
            ' The parameter is passed ByRef, so the caller's array is replaced by this one without
            ' the header, and every later header write lands in it.
            ReDim ROM_FILE(配列1A.Length - 1)
            For ai As Integer = 0 To 配列1A.Length - 1
                ROM_FILE(ai) = 配列1A(ai)
            Next
            ' Shrinks the temporary to one element so the full-size copy is no longer held while
            ' the rest of the load runs.
            ReDim 配列1A(0)
        End If


        'ファイルサイズのチェック

        '異常なファイルのエラー
        If ROM_FILE.Length Mod 4096 <> 0 Then
            ' Reached when the length, after any header strip, is still not a 4096-byte multiple.
            ' The slot is cleared and no header is read.
            MsgBox("ファイル名：" & System.IO.Path.GetFileName(FILENAME(INDEX)) & vbNewLine & vbNewLine & "ファイルが破損しています。", MsgBoxStyle.Exclamation, "ファイルエラー")
            クリア(INDEX)
            Return 'Sub読み込みの完全終了
        End If
        'ファイルサイズ1Mbit(128KByte)以上の処理
        If ROM_FILE.Length < 128 * 1024 Then
            ' The 128 KiB minimum also guarantees that every fixed offset read below, up to
            ' 0xFFDF, lies inside the array. The size shown is a floating-point division, so a 64
            ' KiB file prints as 64.
            MsgBox("ファイル名：" & System.IO.Path.GetFileName(FILENAME(INDEX)) & vbNewLine & _
            "ファイルサイズ：" & ROM_FILE.Length / 1024 & "KByte" & vbNewLine & vbNewLine & _
            "1Mbit(128KByte)以下の書込みはできません。", MsgBoxStyle.Exclamation, "サイズエラー")
            クリア(INDEX)
            Return 'Sub読み込みの完全終了
        End If
        ' The 4 MiB (32 Mbit) ceiling matches 8 F blocks in SNES_ROM_SIZE2, which is the most
        ' F_Bブロック数 accepts for all slots together.
        If ROM_FILE.Length > 4 * 1024 * 1024 Then
            MsgBox("ファイル名：" & System.IO.Path.GetFileName(FILENAME(INDEX)) & vbNewLine & _
            "ファイルサイズ：" & ROM_FILE.Length / (128 * 1024) & "Mbit" & vbNewLine & vbNewLine & _
            "32Mbit以上の書込みはできません。", MsgBoxStyle.Exclamation, "サイズエラー")
            クリア(INDEX)
            Return 'Sub読み込みの完全終了
        End If

        'ヘッダ処理
        Dim ROM_TITLE As String = SNES_ROM_TITLE(ROM_FILE, &H7FC0, 20, INDEX) 'タイトル
        ' The title is 21 bytes, because SNES_ROM_TITLE reads ADDR through ADDR + SIZE inclusive.
        ' It is matched as an exact string, trailing spaces included, so these images get fixed
        ' handling before any generic LoROM/HiROM probing.
        Select Case ROM_TITLE
            'SFF
            Case "ADD-ON BASE CASSETE  "
                ' Every accepted path calls メニュー確認 before it writes labels or Hidden_Sector. A
                ' False result clears the slot without recalculating the block totals.
                If メニュー確認(INDEX) = False Then
                    クリア(INDEX)
                    Return
                End If

                Label_TITLE(INDEX).Text = SNES_ROM_TITLE(ROM_FILE, &H7FC0, 20, INDEX)
                ' Map mode still comes from the 0x7FD5 byte, but ROM size comes from the file
                ' length. RAM is forced to 0 on the label and in Hidden_Sector(INDEX, 2), so this
                ' slot adds no B blocks.
                Label_MODE(INDEX).Text = SNES_ROM_MODE(ROM_FILE, &H7FD5, INDEX)
                Label_ROMSIZE(INDEX).Text = SNES_ROM_SIZE2(ROM_FILE.Length, INDEX) '未対応（サイズ表記自信なし）
                Label_SRAMSIZE(INDEX).Text = "0" '未対応（サイズ表記自信なし）
                Hidden_Sector(INDEX, 2) = 0
                ' The four bytes at 0x7FB2-0x7FB5 go straight into SMC_GAME_CODE, whereas the
                ' other branches route them through 品番.
                For ai As Integer = 0 To 3
                    SMC_GAME_CODE(INDEX, ai) = ROM_FILE(&H7FB2 + ai)
                Next
                If ブロック数処理(INDEX) = False Then
                    クリア(INDEX)
                    ' After a block-limit failure, totals are recomputed for INDEX - 1 so the
                    ' labels reflect only the earlier slots. For slot 0 the argument is -1, which
                    ' takes the Else branch and reads slot 0 alone.
                    F_Bブロック数(INDEX - 1)
                    Return
                End If

                'WWF等SFF
            Case "WWF SUPER WRESTLEMANI" _
            , "SUPER FORMATION SOCCE" _
            , "SP MOMOTAROU DENTETSU" _
            , "YUYU NO QUIZ DE GO!GO" _
            , "KENTOUOU WORLDCHAMPIO"
                ' These titles skip the map-mode byte. LoROM goes directly onto the label and into
                ' Hidden_Sector(INDEX, 0), while SRAM and game code are still read from the LoROM
                ' header positions.
                If メニュー確認(INDEX) = False Then
                    クリア(INDEX)
                    Return
                End If

                Label_TITLE(INDEX).Text = SNES_ROM_TITLE(ROM_FILE, &H7FC0, 20, INDEX)
                Label_MODE(INDEX).Text = "LoROM"
                Hidden_Sector(INDEX, 0) = 1
                Label_ROMSIZE(INDEX).Text = SNES_ROM_SIZE2(ROM_FILE.Length, INDEX)
                Label_SRAMSIZE(INDEX).Text = SNES_SRAM_SIZE(ROM_FILE, &H7FD8, INDEX)
                品番(ROM_FILE, &H7FDA, &H7FB2, INDEX) 'HiROMはsetした後
                If ブロック数処理(INDEX) = False Then
                    クリア(INDEX)
                    F_Bブロック数(INDEX - 1)
                    Return
                End If

            ' Generic probing runs in this order: valid LoROM header, valid HiROM header, BS-style
            ' LoROM header, BS-style HiROM header, interleave check, then manual entry. Each
            ' successful branch ends with Return, so later probes never see an accepted image.
            Case Else
                'LoROMの処理
                If ROM_FILE(&H7FD5) = &H20 OrElse ROM_FILE(&H7FD5) = &H23 OrElse ROM_FILE(&H7FD5) = &H30 OrElse ROM_FILE(&H7FD5) = &H32 Then
                    ' A header counts as valid only when the mode byte matches and the ROM-size
                    ' byte at 0x7FD7 is between 7 and 13, the range SNES_ROM_SIZE knows. A byte of
                    ' &HA passes; &H00 or &HFF sends the image on to the HiROM probe.
                    If ROM_FILE(&H7FD7) > 6 AndAlso ROM_FILE(&H7FD7) < 14 Then
                        If メニュー確認(INDEX) = False Then
                            クリア(INDEX)
                            Return
                        End If

                        Label_TITLE(INDEX).Text = SNES_ROM_TITLE(ROM_FILE, &H7FC0, 20, INDEX)
                        Label_MODE(INDEX).Text = SNES_ROM_MODE(ROM_FILE, &H7FD5, INDEX)
                        Label_ROMSIZE(INDEX).Text = SNES_ROM_SIZE2(ROM_FILE.Length, INDEX)
                        Label_SRAMSIZE(INDEX).Text = SNES_SRAM_SIZE(ROM_FILE, &H7FD8, INDEX)
                        品番(ROM_FILE, &H7FDA, &H7FB2, INDEX) 'HiROMはsetした後

                        'LoROM特殊チップタイプの判定(0x7FD5)setした後に行う必要あり
                        If ROM_FILE(&H7FD5) = &H23 OrElse ROM_FILE(&H7FD5) = &H32 OrElse ROM_FILE(&H7FD5) = &H35 OrElse ROM_FILE(&H7FD5) = &H3A OrElse ROM_FILE(&H7FD6) = &HF3 Then
                            ' The outer test admits only &H20, &H23, &H30 and &H32, so this check
                            ' fires here for &H23, &H32 or a cartridge-type byte of &HF3. Labels
                            ' were already filled above; after the message the slot is cleared and
                            ' totals are refreshed for the slots before it.
                            Dim Chip_NAME As String = ""
                            If ROM_FILE(&H7FD5) = &H23 Then
                                Chip_NAME = "SA1"
                            ElseIf ROM_FILE(&H7FD5) = &H32 Then
                                Chip_NAME = "SDD1"
                            ElseIf ROM_FILE(&H7FD5) = &H35 Then
                                Chip_NAME = "SA1"
                            ElseIf ROM_FILE(&H7FD5) = &H3A Then
                                Chip_NAME = "SPC7110"
                            ElseIf ROM_FILE(&H7FD6) = &HF3 Then
                                Chip_NAME = "CX4"
                            End If

                            MsgBox("ファイル名：" & System.IO.Path.GetFileName(FILENAME(INDEX)) & vbNewLine & _
                                   "チップ名：" & Chip_NAME & vbNewLine & vbNewLine & _
                                   "特殊チップ(SA1/SDD1/SPC7110/CX4)は動作しません。", MsgBoxStyle.Exclamation, "特殊チップ エラー")
                            クリア(INDEX)
                            F_Bブロック数(INDEX - 1)
                            Return 'Sub読み込みの完全終了
                        End If
                        ' Only after every check passes does ブロック数処理 commit the slot. The Return
                        ' that follows keeps the HiROM and BS probes from running on an image
                        ' already accepted.
                        If ブロック数処理(INDEX) = False Then
                            クリア(INDEX)
                            F_Bブロック数(INDEX - 1)
                            Return 'Sub読み込みの完全終了
                        End If
                        Return
                    End If
                End If
                'HiROMの処理
                If ROM_FILE(&HFFD5) = &H21 OrElse ROM_FILE(&HFFD5) = &H31 OrElse ROM_FILE(&HFFD5) = &H3A Then
                    ' HiROM validation mirrors the LoROM test on the header at 0xFFC0, with mode
                    ' bytes &H21, &H31 or &H3A and the same size-byte range at 0xFFD7.
                    If ROM_FILE(&HFFD7) > 6 AndAlso ROM_FILE(&HFFD7) < 14 Then
                        If メニュー確認(INDEX) = False Then
                            クリア(INDEX)
                            Return
                        End If

                        Label_TITLE(INDEX).Text = SNES_ROM_TITLE(ROM_FILE, &HFFC0, 20, INDEX)
                        Label_MODE(INDEX).Text = SNES_ROM_MODE(ROM_FILE, &HFFD5, INDEX)
                        Label_ROMSIZE(INDEX).Text = SNES_ROM_SIZE2(ROM_FILE.Length, INDEX)
                        Label_SRAMSIZE(INDEX).Text = SNES_SRAM_SIZE(ROM_FILE, &HFFD8, INDEX)
                        品番(ROM_FILE, &HFFDA, &HFFB2, INDEX)

                        ' The outer test allows only &H21, &H31 and &H3A, so the mode-byte part of
                        ' this check can match only &H3A, reported as SPC7110. A cartridge type of
                        ' &HF3 at 0xFFD6 is reported as CX4.
                        If ROM_FILE(&HFFD5) = &H23 OrElse ROM_FILE(&HFFD5) = &H32 OrElse ROM_FILE(&HFFD5) = &H35 OrElse ROM_FILE(&HFFD5) = &H3A OrElse ROM_FILE(&HFFD6) = &HF3 Then
                            Dim Chip_NAME As String = ""
                            If ROM_FILE(&HFFD5) = &H23 Then
                                Chip_NAME = "SA1"
                            ElseIf ROM_FILE(&HFFD5) = &H32 Then
                                Chip_NAME = "SDD1"
                            ElseIf ROM_FILE(&HFFD5) = &H35 Then
                                Chip_NAME = "SA1"
                            ElseIf ROM_FILE(&HFFD5) = &H3A Then
                                Chip_NAME = "SPC7110"
                            ElseIf ROM_FILE(&HFFD6) = &HF3 Then
                                Chip_NAME = "CX4"
                            End If

                            MsgBox("ファイル名：" & System.IO.Path.GetFileName(FILENAME(INDEX)) & vbNewLine & _
                                   "チップ名：" & Chip_NAME & vbNewLine & vbNewLine & _
                                   "特殊チップ(SA1/SDD1/SPC7110/CX4)は動作しません。", MsgBoxStyle.Exclamation, "特殊チップ エラー")
                            クリア(INDEX)
                            F_Bブロック数(INDEX - 1)
                            Return 'Sub読み込みの完全終了
                        End If

                        If ブロック数処理(INDEX) = False Then
                            クリア(INDEX)
                            F_Bブロック数(INDEX - 1)
                            Return 'Sub読み込みの完全終了
                        End If
                        Return
                    End If
                End If
                '秋葉原等LoROMだが秋葉原等LoROM変換BSROMと判定されない場合
                If ROM_FILE(&H7FD8) = &H20 OrElse ROM_FILE(&H7FD8) = &H30 Then
                    '日本=0x00 / 米=0x33 / 米(北米版 弐) = 0xff
                    If ROM_FILE(&H7FDA) = &H0 OrElse ROM_FILE(&H7FDA) = &H33 OrElse ROM_FILE(&H7FDA) = &HFF Then
                        '秋葉原等ヘッダにする
                        Dim BS_SHUU(20) As Byte
                        ' This branch handles images whose map-mode value (&H20/&H30) sits at
                        ' 0x7FD8 instead of 0x7FD5. A standard 32-byte header is built and written
                        ' over 0x7FC0-0x7FDF before anything is displayed.
                        Dim BS_カウンタ As Integer, BS_カウンタ2 As Integer
                        '   0x80は規格外付随機能のため例外として処理
                        '   BS細分別
                        'F1X = a0 / F1E / F1A = 00 / F1G = 80 or -
                        'F1C = a0 / F1D / F1B = 00 / F1F = 80 or -
                        If ROM_FILE(&H7FD5) = &H80 AndAlso (ROM_FILE(&H7FD9) = &H0 OrElse ROM_FILE(&H7FD9) = &H80) Then
                            '0x80は規格外付随機能のため例外として処理
                            'この場合、タイトルに0x00, 0x80が複数並んでいることが多い
                            'ので”?を空白”に置き換える
                            'タイトルは最後検出した0x00, 0x80までとする
                            'F1E,F1Dは侍大戦２００２
                            BS_SHUU = ROM_TITLE_HACK(ROM_FILE, &H7FC0, 20)
                            ' For mode byte &H80 with 0x7FD9 equal to &H00 or &H80, the title
                            ' comes from 21 bytes and the ROM-size and SRAM bytes are fixed at 10
                            ' and 3. Otherwise 16 title bytes are used, BSROM_SMC_SIZE derives the
                            ' size byte from 0x7FD0, and SRAM is 0 when 0x7FD9 is &HA0 and 3
                            ' otherwise.
                            BS_カウンタ = 10 '可変
                            BS_カウンタ2 = 3
                        Else
                            BS_SHUU = ROM_TITLE_HACK(ROM_FILE, &H7FC0, 15)
                            BS_カウンタ = BSROM_SMC_SIZE(ROM_FILE, &H7FD0)
                            If ROM_FILE(&H7FD9) = &HA0 Then
                                BS_カウンタ2 = 0
                            Else
                                BS_カウンタ2 = 3
                            End If
                        End If
                        ' Offsets follow the standard internal header: 0-20 title, 21 map mode, 22
                        ' cartridge type, 23 ROM size, 24 SRAM size, 25 region, 26 the byte kept
                        ' from 0x7FDA, 27 version, and 28-31 checksum complement and checksum.
                        ' Bytes 28-31 are left at zero here.
                        Dim SNES_HEAD(31) As Byte '秋葉原等ヘッダ
                        Dim SNES_CheckSum() As Byte
                        For ai As Integer = 0 To 20
                            SNES_HEAD(ai) = BS_SHUU(ai)
                        Next
                        SNES_HEAD(21) = ROM_FILE(&H7FD8) '= = &H20
                        SNES_HEAD(22) = &H0
                        SNES_HEAD(23) = BS_カウンタ '可変
                        SNES_HEAD(24) = BS_カウンタ2  '可変
                        SNES_HEAD(25) = &H0
                        SNES_HEAD(26) = ROM_FILE(&H7FDA)  '-
                        SNES_HEAD(27) = &H0
                        ' Writing all 32 bytes also zeroes 0x7FDC-0x7FDF, so SUM_MANU_C sums the
                        ' image with the old checksum fields cleared.
                        For ai As Integer = 0 To 31
                            ROM_FILE(&H7FC0 + ai) = SNES_HEAD(ai)
                        Next
                        ' The two-byte result is stored little-endian: element 1 goes to the lower
                        ' address, element 0 to the next, and their bitwise Not goes into the
                        ' complement pair. For example, elements {&H12, &H34} give DC=&HCB,
                        ' DD=&HED, DE=&H34, DF=&H12.
                        ReDim SNES_CheckSum(1)
                        SNES_CheckSum = SUM_MANU_C(ROM_FILE, ROM_FILE.Length)
                        ROM_FILE(&H7FDC) = Not SNES_CheckSum(1)  '計算後
                        ROM_FILE(&H7FDD) = Not SNES_CheckSum(0)  '計算後
                        ROM_FILE(&H7FDE) = SNES_CheckSum(1) '=&HFFだとチェックサムエラー
                        ROM_FILE(&H7FDF) = SNES_CheckSum(0)
                        ' This check runs after the rewrite, so a False result clears the slot but
                        ' leaves the modified bytes in the caller's array.
                        If メニュー確認(INDEX) = False Then
                            クリア(INDEX)
                            Return
                        End If

                        ' Labels are read back from the rewritten header. The title therefore
                        ' shows the " [HACK]" suffix, and mode and SRAM come from the bytes placed
                        ' at offsets 21 and 24.
                        Label_TITLE(INDEX).Text = SNES_ROM_TITLE(ROM_FILE, &H7FC0, 20, INDEX)
                        Label_MODE(INDEX).Text = SNES_ROM_MODE(ROM_FILE, &H7FD5, INDEX)
                        Label_ROMSIZE(INDEX).Text = SNES_ROM_SIZE2(ROM_FILE.Length, INDEX)
                        Label_SRAMSIZE(INDEX).Text = SNES_SRAM_SIZE(ROM_FILE, &H7FD8, INDEX)
                        品番(ROM_FILE, &H7FDA, &H7FB2, INDEX) 'HiROMはsetした後
                        If ブロック数処理(INDEX) = False Then
                            クリア(INDEX)
                            F_Bブロック数(INDEX - 1)
                            Return
                        End If
                        Return
                    End If
                End If

                'HiROM,Exhiromでミッシングヘッダだと判定されない場合
                If ROM_FILE(&HFFD8) = &H21 OrElse ROM_FILE(&HFFD8) = &H31 Then
                    '日本=0x00 / 米=0x33 / 米(北米版 弐) = 0xff
                    If ROM_FILE(&HFFDA) = &H0 OrElse ROM_FILE(&HFFDA) = &H33 OrElse ROM_FILE(&HFFDA) = &HFF Then
                        '秋葉原等ヘッダにする
                        Dim BS_SHUU(20) As Byte
                        ' This is the same rebuild as the LoROM case, for a map-mode value of
                        ' &H21/&H31 at 0xFFD8. The new header and checksum go over 0xFFC0-0xFFDF.
                        Dim BS_カウンタ As Integer, BS_カウンタ2 As Integer
                        '   0x80は規格外付随機能のため例外として処理
                        '   BS細分別
                        'F1X = a0 / F1E / F1A = 00 / F1G = 80 or -
                        'F1C = a0 / F1D / F1B = 00 / F1F = 80 or -
                        If ROM_FILE(&HFFD5) = &H80 AndAlso (ROM_FILE(&HFFD9) = &H0 OrElse ROM_FILE(&HFFD9) = &H80) Then
                            '0x80は規格外付随機能のため例外として処理
                            'この場合、タイトルに0x00, 0x80が複数並んでいることが多い
                            'ので”?を空白”に置き換える
                            'タイトルは最後検出した0x00, 0x80までとする
                            'F1E,F1Dは侍大戦２００２
                            BS_SHUU = ROM_TITLE_HACK(ROM_FILE, &HFFC0, 20)
                            BS_カウンタ = 10 '可変
                            BS_カウンタ2 = 3
                        Else
                            BS_SHUU = ROM_TITLE_HACK(ROM_FILE, &HFFC0, 15)
                            BS_カウンタ = BSROM_SMC_SIZE(ROM_FILE, &HFFD0)
                            If ROM_FILE(&HFFD9) = &HA0 Then
                                BS_カウンタ2 = 0
                            Else
                                BS_カウンタ2 = 3
                            End If
                        End If
                        Dim SNES_HEAD(31) As Byte '秋葉原等ヘッダ
                        Dim SNES_CheckSum() As Byte
                        For ai As Integer = 0 To 20
                            SNES_HEAD(ai) = BS_SHUU(ai)
                        Next
                        SNES_HEAD(21) = ROM_FILE(&HFFD8)
                        SNES_HEAD(22) = &H0
                        SNES_HEAD(23) = BS_カウンタ '可変
                        SNES_HEAD(24) = BS_カウンタ2  '可変
                        SNES_HEAD(25) = &H0
                        SNES_HEAD(26) = ROM_FILE(&HFFDA)  '-
                        SNES_HEAD(27) = &H0
                        For ai As Integer = 0 To 31
                            ROM_FILE(&HFFC0 + ai) = SNES_HEAD(ai)
                        Next
                        ReDim SNES_CheckSum(1)
                        SNES_CheckSum = SUM_MANU_C(ROM_FILE, ROM_FILE.Length)
                        ROM_FILE(&HFFDC) = Not SNES_CheckSum(1)  '計算後
                        ROM_FILE(&HFFDD) = Not SNES_CheckSum(0)  '計算後
                        ROM_FILE(&HFFDE) = SNES_CheckSum(1) '=&HFFだとチェックサムエラー
                        ROM_FILE(&HFFDF) = SNES_CheckSum(0)
                        If メニュー確認(INDEX) = False Then
                            クリア(INDEX)
                            Return
                        End If

                        Label_TITLE(INDEX).Text = SNES_ROM_TITLE(ROM_FILE, &HFFC0, 20, INDEX)
                        Label_MODE(INDEX).Text = SNES_ROM_MODE(ROM_FILE, &HFFD5, INDEX)
                        Label_ROMSIZE(INDEX).Text = SNES_ROM_SIZE2(ROM_FILE.Length, INDEX)
                        Label_SRAMSIZE(INDEX).Text = SNES_SRAM_SIZE(ROM_FILE, &HFFD8, INDEX)
                        品番(ROM_FILE, &HFFDA, &HFFB2, INDEX) 'HiROMはsetした後

                        If ブロック数処理(INDEX) = False Then
                            クリア(INDEX)
                            F_Bブロック数(INDEX - 1)
                            Return
                        End If
                        Return
                    End If
                End If

                'lo/hiROM-NG
                'NO_HEAD
                If ROM_TITLE <> "POPN TWINBEE         " Then
                    ' Reached only after all four header probes failed. A HiROM mode byte at the
                    ' LoROM position with a valid size byte marks an interleaved image, which is
                    ' refused; the title test exempts one image that shows this same pattern.
                    If ROM_FILE(&H7FD5) = &H21 OrElse ROM_FILE(&H7FD5) = &H31 Then
                        If ROM_FILE(&H7FD7) > 6 AndAlso ROM_FILE(&H7FD7) < 14 Then
                            MsgBox("ファイル名：" & System.IO.Path.GetFileName(FILENAME(INDEX)) & vbNewLine & _
                                   "形式：インターリーブ" & vbNewLine & vbNewLine & _
                                   "インターリーブ形式は未対応です。", MsgBoxStyle.Exclamation, "インターリーブ形式エラー")
                            クリア(INDEX)
                            Return 'Sub読み込みの完全終了
                        End If
                    End If
                End If
                '手動にする
                手動設定_TF = False
                ' 手動設定_TF is reset just before this prompt, so a value left by an earlier load
                ' cannot trigger the manual path. ROMサイズ手動 and ファイル名手動 are filled before the
                ' dialog opens, and the outcome is read afterwards from 手動設定_TF and HEAD_MANU.
                If MsgBox("ファイル名：" & System.IO.Path.GetFileName(FILENAME(INDEX)) & vbNewLine & vbNewLine & _
                       "ヘッダ情報が正しくありません。" & vbNewLine & _
                       "手動でヘッダを設定しますか？", _
                          MsgBoxStyle.YesNo + MsgBoxStyle.Question, "ヘッダ手動設定") = MsgBoxResult.Yes Then
                    ROMサイズ手動 = ROM_FILE.Length
                    ファイル名手動 = System.IO.Path.GetFileName(FILENAME(INDEX))
                    Using dialog As New 手動設定()
                        dialog.ShowDialog(Me)
                    End Using
                End If

                ' HEAD_MANU holds a full 32-byte header. Its map-mode byte at offset 21 selects
                ' 0x7FC0 for &H20/&H30 and 0xFFC0 for any other value. If the prompt was declined
                ' or 手動設定_TF stayed False, the slot is cleared instead.
                If 手動設定_TF = True Then
                    Dim HEADER_COUNTER As Integer
                    If HEAD_MANU(21) = &H20 OrElse HEAD_MANU(21) = &H30 Then
                        HEADER_COUNTER = &H7FC0 '32704
                    Else
                        HEADER_COUNTER = &HFFC0 '65472
                    End If
                    ' The manual header is copied whole. The checksum and complement are then
                    ' recomputed over the image and written at offsets 28-31 in the same byte
                    ' order as the BS branches.
                    For ai As Integer = 0 To 31
                        ROM_FILE(HEADER_COUNTER + ai) = HEAD_MANU(ai)
                    Next
                    Dim SNES_CheckSum(1) As Byte
                    SNES_CheckSum = SUM_MANU_C(ROM_FILE, ROM_FILE.Length)
                    ROM_FILE(HEADER_COUNTER + 28) = Not SNES_CheckSum(1)  '計算後
                    ROM_FILE(HEADER_COUNTER + 29) = Not SNES_CheckSum(0)  '計算後
                    ROM_FILE(HEADER_COUNTER + 30) = SNES_CheckSum(1) '=&HFFだとチェックサムエラー
                    ROM_FILE(HEADER_COUNTER + 31) = SNES_CheckSum(0)

                    If メニュー確認(INDEX) = False Then
                        クリア(INDEX)
                        Return
                    End If
                    ' Display offsets are relative to HEADER_COUNTER: +21 for mode, +24 for SRAM,
                    ' +26 for 品番. The -14 offset reaches 0x7FB2 or 0xFFB2, the game-code position
                    ' the other branches pass.
                    Label_TITLE(INDEX).Text = SNES_ROM_TITLE(ROM_FILE, HEADER_COUNTER, 20, INDEX)
                    Label_MODE(INDEX).Text = SNES_ROM_MODE(ROM_FILE, HEADER_COUNTER + 21, INDEX)
                    Label_ROMSIZE(INDEX).Text = SNES_ROM_SIZE2(ROM_FILE.Length, INDEX)
                    Label_SRAMSIZE(INDEX).Text = SNES_SRAM_SIZE(ROM_FILE, HEADER_COUNTER + 24, INDEX)
                    品番(ROM_FILE, HEADER_COUNTER + 26, HEADER_COUNTER - 14, INDEX) 'HiROMはsetした後
                    If ブロック数処理(INDEX) = False Then
                        クリア(INDEX)
                        F_Bブロック数(INDEX - 1)
                        Return
                    End If
                Else
                    クリア(INDEX)
                End If
        End Select

    End Sub


    ''' <summary>
    ''' Returns False and changes nothing else when F_Bブロック数 reports a limit breach for slots
    ''' 0..INDEX. Otherwise it sets ROM_SET(INDEX) and moves input forward: this slot stops
    ''' accepting drops, and the next slot is enabled for drops and bitmap text. As a result, slots
    ''' are filled strictly in order.
    ''' </summary>
    Public Function ブロック数処理(ByVal INDEX As Integer) As Boolean
        'F合計数の確認
        ブロック数処理 = True
        If F_Bブロック数(INDEX) = True Then
            ブロック数処理 = False
        Else
            ROM_SET(INDEX) = True
            If INDEX = 0 Then
                Button_クリア(INDEX).Enabled = True
                TB_ROMFILE_NAME(INDEX).AllowDrop = False
                TB_ROMFILE_NAME(INDEX + 1).AllowDrop = True
                TB_ROMFILE_NAME(INDEX + 1).Enabled = True
                TextBox_bitmap(INDEX + 1).Enabled = True
            End If
            ' Slots 1-6 also disable the previous slot's clear button, leaving the newest filled
            ' slot as the only one that can be cleared.
            If 1 <= INDEX AndAlso INDEX <= 6 Then
                Button_クリア(INDEX - 1).Enabled = False
                Button_クリア(INDEX).Enabled = True
                TB_ROMFILE_NAME(INDEX).AllowDrop = False
                TB_ROMFILE_NAME(INDEX + 1).AllowDrop = True
                TB_ROMFILE_NAME(INDEX + 1).Enabled = True
                TextBox_bitmap(INDEX + 1).Enabled = True
            End If
            ' Slot 7 is the last, so there is no next slot to enable.
            If INDEX = 7 Then
                Button_クリア(INDEX - 1).Enabled = False
                Button_クリア(INDEX).Enabled = True
                TB_ROMFILE_NAME(7).AllowDrop = False
            End If
        End If
    End Function

    ''' <summary>
    ''' Sums Hidden_Sector column 1 (F blocks) and column 2 (B blocks) over slots 0..INDEX and
    ''' always refreshes both total labels. It returns True when F exceeds 8 or, failing that, when
    ''' B exceeds 16; slots with 4, 3 and 2 F blocks give "9/8" and True. Any INDEX of 0 or below
    ''' reads slot 0 only.
    ''' </summary>
    Public Function F_Bブロック数(ByVal INDEX As Integer) As Boolean 'true = -1
        F_Bブロック数 = False
        Dim FBLOCK As Integer, RAM As Integer
        If INDEX > 0 Then
            For Ai As Integer = 0 To INDEX
                FBLOCK += Hidden_Sector(Ai, 1)
                RAM += Hidden_Sector(Ai, 2)
            Next
        Else
            FBLOCK = Hidden_Sector(0, 1)
            RAM = Hidden_Sector(0, 2)
        End If
        Label_ROMTOTAL.Text = FBLOCK & "/8" 'Fブロック
        Label_SRAMTOTAL.Text = RAM & "/16" 'Bブロック
        ' F is tested first, so when both totals are over the limit only the F message appears.
        If FBLOCK > 8 Then
            MsgBox("Fブロック合計数：" & FBLOCK & vbNewLine & _
        "Fブロックの合計が8ブロック以上は書込みできません。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Fブロックエラー")
            F_Bブロック数 = True
        ElseIf RAM > 16 Then
            MsgBox("Bブロック合計数：" & RAM & vbNewLine & _
            "Bブロックの合計が16ブロック以上は書込みできません。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Bブロックエラー")
            F_Bブロック数 = True
        End If


    End Function

    'Old_SNES---------------------------------
    '********パラレル********
    'SNES_ROM_TITLE　コメントはアスキー出力のため半角英数のみ取得/タイトル名

    Public Function SNES_ROM_TITLE(ROM_FILE() As Byte, ByVal ADDR As Integer, ByVal SIZE As Integer, ByVal INDEX As Integer) As String
        ' The array has SIZE + 1 elements and the loop is inclusive, so SIZE 20 copies 21 bytes,
        ' for example 0x7FC0-0x7FD4. Code page 932 decodes single-byte ASCII unchanged, and any
        ' 0x00 bytes remain as characters in the returned string.
        Dim TITLE(SIZE) As Byte 'c#でTITLE
        For ai As Integer = ADDR To ADDR + SIZE
            TITLE(ai - ADDR) = ROM_FILE(ai)
        Next
        Return System.Text.Encoding.GetEncoding(932).GetString(TITLE)
    End Function
    ''' <summary>
    ''' Builds a 21-byte title for rebuilt headers. It copies SIZE + 1 bytes from ADDR, drops
    ''' trailing &amp;H00/&amp;HFF bytes, keeps at most 14, pads with spaces and writes " [HACK]"
    ''' into bytes 14-20. With SIZE 15 over "ABC" plus 13 zero bytes, the result is "ABC", 11
    ''' spaces, then " [HACK]".
    ''' </summary>
    Public Function ROM_TITLE_HACK(ROM_FILE() As Byte, ByVal ADDR As Integer, ByVal SIZE As Integer)
        Dim TITLE(SIZE) As Byte 'c#でTITLE
        For ai As Integer = ADDR To ADDR + SIZE
            TITLE(ai - ADDR) = ROM_FILE(ai)
        Next

        Dim TITLE_NO_0x00_0xFF_SIZE As Integer
        TITLE_NO_0x00_0xFF_SIZE = 0
        For ai As Integer = 0 To TITLE.Length - 1
            ' Counts from the end and stops at the first byte that is neither &H00 nor &HFF. If
            ' every byte qualifies, the count equals the length and the ReDim below leaves an
            ' empty array, which gives an all-space title.
            If TITLE(TITLE.Length - 1 - ai) = &H0 OrElse TITLE(TITLE.Length - 1 - ai) = &HFF Then
                TITLE_NO_0x00_0xFF_SIZE += 1
                Continue For
            End If
            Exit For
        Next
        ReDim Preserve TITLE(TITLE.Length - 1 - TITLE_NO_0x00_0xFF_SIZE)

        ' Titles longer than 14 bytes are cut to 14 so the suffix at 14-20 never overwrites title
        ' text.
        If TITLE.Length > 14 Then
            ReDim Preserve TITLE(13)
        End If

        Dim BS_SHUU(20) As Byte
        For ai As Integer = 0 To 20
            BS_SHUU(ai) = &H20
        Next
        For ai As Integer = 0 To TITLE.Length - 1
            BS_SHUU(ai) = TITLE(ai)
        Next
        '秋葉原等追加データ
        BS_SHUU(14) = &H20 'Spaceコード
        BS_SHUU(15) = &H5B ' [ コード
        BS_SHUU(16) = &H48 ' H
        BS_SHUU(17) = &H41 ' A
        BS_SHUU(18) = &H43 ' C
        BS_SHUU(19) = &H4B ' K
        BS_SHUU(20) = &H5D ' ] コード
        Return BS_SHUU

    End Function

    ''' <summary>
    ''' Maps the map-mode byte to a label and records 1 (LoROM) or 2 (HiROM) in Hidden_Sector(INDEX,
    ''' 0). Any value not listed, such as &amp;H80, is treated as LoROM.
    ''' </summary>
    Public Function SNES_ROM_MODE(ByVal ROM_FILE() As Byte, ByVal ADDR As Integer, ByVal INDEX As Integer) As String 'タイトル

        Select Case ROM_FILE(ADDR)
            Case &H20 'LoROM
                SNES_ROM_MODE = "LoROM"
                Hidden_Sector(INDEX, 0) = 1
            Case &H21 'HiROM
                SNES_ROM_MODE = "HiROM"
                Hidden_Sector(INDEX, 0) = 2
            Case &H23 'LoROM_SA1
                SNES_ROM_MODE = "LoROM"
                Hidden_Sector(INDEX, 0) = 1
            Case &H30 'LoROM
                SNES_ROM_MODE = "LoROM"
                Hidden_Sector(INDEX, 0) = 1
            Case &H31 'HiROM
                SNES_ROM_MODE = "HiROM"
                Hidden_Sector(INDEX, 0) = 2
            Case &H32 'HiROM
                SNES_ROM_MODE = "HiROM"
                Hidden_Sector(INDEX, 0) = 2
            Case &H35 'HiROM
                SNES_ROM_MODE = "HiROM"
                Hidden_Sector(INDEX, 0) = 2
            Case &H3A 'HiROM
                SNES_ROM_MODE = "HiROM"
                Hidden_Sector(INDEX, 0) = 2
            Case Else '00/33/ff update
                SNES_ROM_MODE = "LoROM"
                Hidden_Sector(INDEX, 0) = 1  'SFF判定/Loで仮定
        End Select

    End Function

    ''' <summary>
    ''' Translates the cartridge-type byte at ADDR into a component description, or "不明" for
    ''' unlisted values. Unlike the mode and size helpers, it records nothing in Hidden_Sector.
    ''' </summary>
    Public Function SNES_CARTタイプ(ByVal ROM_FILE() As Byte, ByVal ADDR As Integer) As String
        Select Case ROM_FILE(ADDR)
            Case 0
                SNES_CARTタイプ = "ROM"
            Case 1
                SNES_CARTタイプ = "ROM+RAM"
            Case 2
                SNES_CARTタイプ = "ROM+BAT+RAM"
            Case 3
                SNES_CARTタイプ = "ROM+DSP"
            Case 4
                SNES_CARTタイプ = "ROM+RAM+DSP"
            Case 5
                SNES_CARTタイプ = "ROM+BAT+RAM+DSP"

            Case 19 '&H13
                SNES_CARTタイプ = "ROM+S-FX"
            Case 20 '&H14
                SNES_CARTタイプ = "ROM+RAM+S-FX"
            Case 21 '&H15
                SNES_CARTタイプ = "ROM+BAT+RAM+S-FX"
            Case 26 '&H1A
                SNES_CARTタイプ = "ROM+RAM+S-FX"

            Case 50 '&H32
                SNES_CARTタイプ = "ROM+BAT+RAM+SA1(sample)"
            Case 52 '&H34
                SNES_CARTタイプ = "ROM+RAM+SA1"
            Case 53 '&H35
                SNES_CARTタイプ = "ROM+BAT+RAM+SA1"
            Case 54 '&H36
                SNES_CARTタイプ = "ROM+SA1"

            Case 67 '&H43
                SNES_CARTタイプ = "ROM+S-DD1"

            Case 69 '&H45
                SNES_CARTタイプ = "ROM+BAT+RAM+S-DD1"

            Case 85 '&H55
                SNES_CARTタイプ = "ROM+BAT+RAM+S-RTC"
            Case 229 '&HE5
                SNES_CARTタイプ = "ROM+BAT+RAM+MCC"
            Case 243 '&HF3
                SNES_CARTタイプ = "ROM+CX4"
            Case 245 '&HF5
                SNES_CARTタイプ = "ROM+BAT+RAM+SPC7110"
            Case 246 '&HF6
                SNES_CARTタイプ = "ROM+BAT+ST-01*(4KRAM内臓)"
            Case 249 '&HF9
                SNES_CARTタイプ = "ROM+BAT+RAM+SPC7110+S-RTC1"
            Case Else
                SNES_CARTタイプ = "不明"
        End Select
    End Function
    ''' <summary>
    ''' Converts the header's ROM-size byte (capacity 2^n KiB) into an F-block count in
    ''' Hidden_Sector(INDEX, 1). Anything up to 4 Mbit is 1 block, then one block per 4 Mbit:
    ''' &amp;HA = 1024 KiB = 8 Mbit = 2 blocks. Unknown bytes record 0 blocks.
    ''' </summary>
    Public Function SNES_ROM_SIZE(ByVal ROM_FILE() As Byte, ByVal ADDR As Integer, ByVal INDEX As Integer) As String
        Select Case ROM_FILE(ADDR)
            Case &H7 '1Mbit
                SNES_ROM_SIZE = "1 (1Mbit)"
                Hidden_Sector(INDEX, 1) = 1 'F1
            Case &H8 '2Mbit
                SNES_ROM_SIZE = "1 (2Mbit)"
                Hidden_Sector(INDEX, 1) = 1 'F1
            Case &H9 '4Mbit
                SNES_ROM_SIZE = "1 (4Mbit)"
                Hidden_Sector(INDEX, 1) = 1 'F1
            Case &HA 'F2
                SNES_ROM_SIZE = "2 (8Mbit)"
                Hidden_Sector(INDEX, 1) = 2 'F2
            Case &HB 'f4
                SNES_ROM_SIZE = "4 (16Mbit)"
                Hidden_Sector(INDEX, 1) = 4 'F4
            Case &HC 'F8
                SNES_ROM_SIZE = "8 (32Mbit)"
                Hidden_Sector(INDEX, 1) = 8 'F8
            Case &HD 'F16
                SNES_ROM_SIZE = "16 (64Mbit)"
                Hidden_Sector(INDEX, 1) = 16 'F16
            Case Else
                SNES_ROM_SIZE = "不明"
                Hidden_Sector(INDEX, 1) = 0
        End Select
    End Function
    ''' <summary>
    ''' Derives the F-block count from the stripped file length rather than the header, as
    ''' ceiling(Mbit / 4). For example, &amp;H140000 = 1,310,720 bytes = 10 Mbit gives 3 blocks, and
    ''' &amp;H30000 (1.5 Mbit) gives 1.
    ''' </summary>
    Public Function SNES_ROM_SIZE2(ByVal LEN As Integer, ByVal INDEX As Integer) As String
        Select Case LEN
            Case &H20000 '1Mbit
                SNES_ROM_SIZE2 = "1 (1Mbit)"
                Hidden_Sector(INDEX, 1) = 1 'F1
            Case &H30000
                SNES_ROM_SIZE2 = "1 (1Mbit)"
                Hidden_Sector(INDEX, 1) = 1 'F1
            Case &H40000 '2Mbit
                SNES_ROM_SIZE2 = "1 (2Mbit)"
                Hidden_Sector(INDEX, 1) = 1 'F1
            Case &H60000 '3Mbit
                SNES_ROM_SIZE2 = "1 (3Mbit)"
                Hidden_Sector(INDEX, 1) = 1 'F1
            Case &H80000 '4Mbit
                SNES_ROM_SIZE2 = "1 (4Mbit)"
                Hidden_Sector(INDEX, 1) = 1 'F1
            Case &HA0000 '5Mbit
                SNES_ROM_SIZE2 = "2 (5Mbit)"
                Hidden_Sector(INDEX, 1) = 2 'F2
            Case &HC0000 '6Mbit
                SNES_ROM_SIZE2 = "2 (6Mbit)"
                Hidden_Sector(INDEX, 1) = 2 'F2
            Case &HE0000 '7Mbit
                SNES_ROM_SIZE2 = "2 (7Mbit)"
                Hidden_Sector(INDEX, 1) = 2 'F2
            Case &H100000 '8Mbit
                SNES_ROM_SIZE2 = "2 (8Mbit)"
                Hidden_Sector(INDEX, 1) = 2 'F2
            Case &H140000 '10Mbit
                SNES_ROM_SIZE2 = "3 (10Mbit)"
                Hidden_Sector(INDEX, 1) = 3 'F3
            Case &H180000 '12Mbit
                SNES_ROM_SIZE2 = "3 (12Mbit)"
                Hidden_Sector(INDEX, 1) = 3 'F3

            Case &H1C0000 '14Mbit
                SNES_ROM_SIZE2 = "4 (14Mbit)"
                Hidden_Sector(INDEX, 1) = 4 'F4
            Case &H200000 '16Mbit
                SNES_ROM_SIZE2 = "4 (16Mbit)"
                Hidden_Sector(INDEX, 1) = 4 'F4
            Case &H280000 '20Mbit
                SNES_ROM_SIZE2 = "5 (20Mbit)"
                Hidden_Sector(INDEX, 1) = 5 'F5
            Case &H300000 '24Mbit
                SNES_ROM_SIZE2 = "6 (24Mbit)"
                Hidden_Sector(INDEX, 1) = 6 'F6
            Case &H380000 '28Mbit
                SNES_ROM_SIZE2 = "7 (28Mbit)"
                Hidden_Sector(INDEX, 1) = 7 'F7
            Case &H400000 '32Mbit
                SNES_ROM_SIZE2 = "8 (32Mbit)"
                Hidden_Sector(INDEX, 1) = 8 'F8

            Case &H800000 '64Mbit
                SNES_ROM_SIZE2 = "16 (64Mbit)"
                Hidden_Sector(INDEX, 1) = 16 'F16

            ' An unlisted length such as &H50000 (2.5 Mbit) passes 読込's size checks and lands
            ' here. It still records 8 blocks, which by itself reaches the total F_Bブロック数 allows.
            Case Else
                SNES_ROM_SIZE2 = "不明"
                Hidden_Sector(INDEX, 1) = 8
        End Select
    End Function
End Class
End Namespace

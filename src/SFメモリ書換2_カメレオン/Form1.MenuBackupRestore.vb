' Builds the multi-menu index block in the shared SFM_FILE_CONB image, copies 24-byte glyph
' bitmaps into per-entry blocks, and handles the menu commands for backing up, restoring and
' dumping an SF memory cassette, plus debug probes of its two flash chips at &HC00000 and
' &HE00000. Hardware handlers follow one pattern. IO基本設定 and デバイス読込 first check that a chip
' answers. Reads leave their result in the shared ReadData buffer and writes take theirs from
' WriteData, so data must be copied out before the next read. Writes are checked by reading back
' and comparing CRC32 strings from CRC計算, and カセット交換ポート設定 hands the port back when a handler
' leaves the hardware.
Namespace SFメモリ書換2_カメレオン
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the index header (entry 0) of SFM_FILE_CONB. It zeroes bytes &amp;H60000 through
    ''' &amp;H601D8, writes fixed header fields, stamps the current time with 書換日(0) and writes a
    ''' 16-byte trailer at the end of the &amp;H2000-byte block. Bytes &amp;H601D9 to &amp;H61FEF
    ''' are not touched here, so they keep whatever the buffer already held.
    ''' </summary>
    Sub INDEX_MENU()

        Dim i As Integer

        ' The bound 472 makes the cleared range end at &H601D8, the last byte 書換日(0) writes, so
        ' the timestamp area is reset too.
        For i = 0 To 472
            SFM_FILE_CONB(&H60000 + i) = 0
        Next i

        ' Only the offsets listed below get non-zero values; every other byte in the cleared range
        ' stays 0.
        SFM_FILE_CONB(&H60003) = &H4        'INDEX_MENU開始
        SFM_FILE_CONB(&H60007) = &H53       'SHVC-MENU-  マルチメニュー
        SFM_FILE_CONB(&H60008) = &H48
        SFM_FILE_CONB(&H60009) = &H56
        SFM_FILE_CONB(&H6000A) = &H43
        SFM_FILE_CONB(&H6000B) = &H2D
        SFM_FILE_CONB(&H6000C) = &H4D
        SFM_FILE_CONB(&H6000D) = &H45
        SFM_FILE_CONB(&H6000E) = &H4E
        SFM_FILE_CONB(&H6000F) = &H55
        SFM_FILE_CONB(&H60010) = &H2D
        SFM_FILE_CONB(&H60011) = &H20
        SFM_FILE_CONB(&H60012) = &H20
        SFM_FILE_CONB(&H60013) = &H83
        SFM_FILE_CONB(&H60014) = &H7D
        SFM_FILE_CONB(&H60015) = &H83
        SFM_FILE_CONB(&H60016) = &H8B
        SFM_FILE_CONB(&H60017) = &H83
        SFM_FILE_CONB(&H60018) = &H60
        SFM_FILE_CONB(&H60019) = &H83
        SFM_FILE_CONB(&H6001A) = &H81
        SFM_FILE_CONB(&H6001B) = &H83
        SFM_FILE_CONB(&H6001C) = &H6A
        SFM_FILE_CONB(&H6001D) = &H83
        SFM_FILE_CONB(&H6001E) = &H85
        SFM_FILE_CONB(&H6001F) = &H81
        SFM_FILE_CONB(&H60020) = &H5B
        SFM_FILE_CONB(&H60045) = &H7F       '書込許可
        SFM_FILE_CONB(&H60046) = &H80       'SF PASS
        SFM_FILE_CONB(&H60048) = &H80       'SF PASS
        SFM_FILE_CONB(&H60049) = &H1        'RAM 質量初期値（MROM)
        SFM_FILE_CONB(&H6004B) = &H32
        SFM_FILE_CONB(&H6004D) = &HC
        SFM_FILE_CONB(&H6004F) = &H4
        SFM_FILE_CONB(&H60051) = &H2        'REAL_TIME順 & display
        SFM_FILE_CONB(&H6005B) = &H2        'S-CHIP
        SFM_FILE_CONB(&H6005D) = &H12       'EX_RAM
        SFM_FILE_CONB(&H6005F) = &H12       'SFC
        SFM_FILE_CONB(&H60061) = &H12       'SFC-PL2
        SFM_FILE_CONB(&H60063) = &H12       'SFC-PL
        SFM_FILE_CONB(&H60064) = &H40       '★980　スターフォックス
        SFM_FILE_CONB(&H60065) = &H12       'SFC2
        SFM_FILE_CONB(&H60066) = &H40       '★ミッキーマニア2　スーファミ
        SFM_FILE_CONB(&H60067) = &H22       '★980 SFC3　スターフォックス
        SFM_FILE_CONB(&H60068) = &H80       'SFC4
        SFM_FILE_CONB(&H60069) = &H23       '★ミッキーマニア2　スーファミ
        SFM_FILE_CONB(&H6006B) = &H40       '★ミッキーマニア2　スーファミ
        SFM_FILE_CONB(&H60073) = &H3        '管理番号開始位置下1ケタ=IO書込IO0チェック値
        SFM_FILE_CONB(&H60074) = &H80       '管理番号開始位置上1ケタ=IO書込IO0チェック値
        SFM_FILE_CONB(&H60075) = &H3C       '管理番号開始位置下2ケタ=IO-0無視IO指定値
        SFM_FILE_CONB(&H60077) = &H4        'SFC-BOX
        SFM_FILE_CONB(&H60079) = &H4        'SFC-LCD
        SFM_FILE_CONB(&H6007B) = &H7F       'SI1000
        SFM_FILE_CONB(&H6007C) = &HC0       'SI2000(BIOSタイプIO指定0)
        SFM_FILE_CONB(&H6007D) = &H4        'FLA-RAM
        SFM_FILE_CONB(&H6007F) = &H4        'LCDC
        SFM_FILE_CONB(&H60081) = &H8        'DSP1A
        SFM_FILE_CONB(&H60083) = &H10       'DSP1A-2
        SFM_FILE_CONB(&H6008C) = &H80       'DSP3
        SFM_FILE_CONB(&H6008E) = &H80       'SC3000
        SFM_FILE_CONB(&H60090) = &H80       'MR1
        SFM_FILE_CONB(&H60091) = &H19       'ST010
        SFM_FILE_CONB(&H60093) = &H5        'ST011
        SFM_FILE_CONB(&H60095) = &H2        'ST018
        SFM_FILE_CONB(&H60097) = &H5        'SPL2
        SFM_FILE_CONB(&H60099) = &H18       'SPL3-(****)********　★スーパーマリオランド3
        SFM_FILE_CONB(&H6009A) = &H80       '★スーファミターボ
        SFM_FILE_CONB(&H6009B) = &H60       '★スーファミターボ
        SFM_FILE_CONB(&H600A7) = &H3F
        SFM_FILE_CONB(&H600A8) = &H80
        SFM_FILE_CONB(&H600B1) = &H7F       '★ロックマン3
        SFM_FILE_CONB(&H600B2) = &HC0       '★ロックマン3
        SFM_FILE_CONB(&H600C3) = &H1E       '★ロックマン3
        SFM_FILE_CONB(&H600C5) = &H2
        SFM_FILE_CONB(&H600C7) = &H2
        SFM_FILE_CONB(&H600C9) = &H2
        SFM_FILE_CONB(&H600CB) = &H3F
        SFM_FILE_CONB(&H600CC) = &H80
        SFM_FILE_CONB(&H600D9) = &H20
        SFM_FILE_CONB(&H600DB) = &H1F
        SFM_FILE_CONB(&H600DC) = &H80

        書換日(0)

        ' The trailer fills &H61FF0–&H61FFF, the final 16 bytes of the block at &H60000 (&H60000 +
        ' &H2000 − &H10), which is outside the zeroed range.
        SFM_FILE_CONB(&H61FF0) = &H4D       'MULTICASSETTE 32
        SFM_FILE_CONB(&H61FF1) = &H55
        SFM_FILE_CONB(&H61FF2) = &H4C
        SFM_FILE_CONB(&H61FF3) = &H54
        SFM_FILE_CONB(&H61FF4) = &H49
        SFM_FILE_CONB(&H61FF5) = &H43
        SFM_FILE_CONB(&H61FF6) = &H41
        SFM_FILE_CONB(&H61FF7) = &H53
        SFM_FILE_CONB(&H61FF8) = &H53
        SFM_FILE_CONB(&H61FF9) = &H45
        SFM_FILE_CONB(&H61FFA) = &H54
        SFM_FILE_CONB(&H61FFB) = &H54
        SFM_FILE_CONB(&H61FFC) = &H45
        SFM_FILE_CONB(&H61FFD) = &H20
        SFM_FILE_CONB(&H61FFE) = &H33
        SFM_FILE_CONB(&H61FFF) = &H32

    End Sub


    ''' <summary>
    ''' Writes a 26-byte text stamp of Date.Now into the block of entry INDEX_i, each block being
    ''' &amp;H2000 bytes from &amp;H60000; for INDEX_i = 1 the stamp starts at &amp;H621BF. Fields
    ''' run month, day, four-digit year, hour, minute, second as ASCII digit codes from HL_DATA,
    ''' with fixed separator bytes between them and eight fixed bytes after the seconds.
    ''' </summary>
    Sub 書換日(ByVal INDEX_i As Integer)
        Dim NOW1 As Date = Date.Now
        Dim COUT_MONTH(1) As Integer
        Dim COUT_DAY(1) As Integer
        Dim COUT_YEAR(3) As Integer
        Dim COUT_HOUR(1) As Integer
        Dim COUT_MINUTE(1) As Integer
        Dim COUT_SECOND(1) As Integer

        ' Each call returns exactly the number of digit codes asked for, matching the sizes
        ' declared above; Date.Now is the local time of this machine.
        COUT_MONTH = HL_DATA(NOW1.Month, 2)     '月
        COUT_DAY = HL_DATA(NOW1.Day, 2)     '日
        COUT_YEAR = HL_DATA(NOW1.Year, 4)    '西暦年/年
        COUT_HOUR = HL_DATA(NOW1.Hour, 2)    '時
        COUT_MINUTE = HL_DATA(NOW1.Minute, 2)    '分
        COUT_SECOND = HL_DATA(NOW1.Second, 2)    '秒

        SFM_FILE_CONB(&H601BF + INDEX_i * &H2000) = COUT_MONTH(0)
        SFM_FILE_CONB(&H601C0 + INDEX_i * &H2000) = COUT_MONTH(1)
        SFM_FILE_CONB(&H601C1 + INDEX_i * &H2000) = &H2F
        SFM_FILE_CONB(&H601C2 + INDEX_i * &H2000) = COUT_DAY(0)
        SFM_FILE_CONB(&H601C3 + INDEX_i * &H2000) = COUT_DAY(1)
        SFM_FILE_CONB(&H601C4 + INDEX_i * &H2000) = &H2F
        SFM_FILE_CONB(&H601C5 + INDEX_i * &H2000) = COUT_YEAR(0)
        SFM_FILE_CONB(&H601C6 + INDEX_i * &H2000) = COUT_YEAR(1)
        SFM_FILE_CONB(&H601C7 + INDEX_i * &H2000) = COUT_YEAR(2)
        SFM_FILE_CONB(&H601C8 + INDEX_i * &H2000) = COUT_YEAR(3)
        SFM_FILE_CONB(&H601C9 + INDEX_i * &H2000) = COUT_HOUR(0)
        SFM_FILE_CONB(&H601CA + INDEX_i * &H2000) = COUT_HOUR(1)
        SFM_FILE_CONB(&H601CB + INDEX_i * &H2000) = &H3A
        SFM_FILE_CONB(&H601CC + INDEX_i * &H2000) = COUT_MINUTE(0)
        SFM_FILE_CONB(&H601CD + INDEX_i * &H2000) = COUT_MINUTE(1)
        SFM_FILE_CONB(&H601CE + INDEX_i * &H2000) = &H3A
        SFM_FILE_CONB(&H601CF + INDEX_i * &H2000) = COUT_SECOND(0)
        SFM_FILE_CONB(&H601D0 + INDEX_i * &H2000) = COUT_SECOND(1)
        SFM_FILE_CONB(&H601D1 + INDEX_i * &H2000) = &H4C
        SFM_FILE_CONB(&H601D2 + INDEX_i * &H2000) = &H41
        SFM_FILE_CONB(&H601D3 + INDEX_i * &H2000) = &H57
        SFM_FILE_CONB(&H601D4 + INDEX_i * &H2000) = &H31
        SFM_FILE_CONB(&H601D5 + INDEX_i * &H2000) = &H32
        SFM_FILE_CONB(&H601D6 + INDEX_i * &H2000) = &H33
        SFM_FILE_CONB(&H601D7 + INDEX_i * &H2000) = &H34
        SFM_FILE_CONB(&H601D8 + INDEX_i * &H2000) = &H35

    End Sub

    ''' <summary>
    ''' Turns a non-negative number into i ASCII digit codes: its decimal text is padded to at least
    ''' two characters with leading zeros and &amp;H30 is added to each digit. Example: 7 with i = 2
    ''' gives "07", then {&amp;H30, &amp;H37}; 15 gives {&amp;H31, &amp;H35}. i must not exceed the
    ''' padded length (four for a four-digit year), or Substring throws. The Integer array is
    ''' returned as Object.
    ''' </summary>
    Function HL_DATA(ByVal DATA1 As Integer, ByVal i As Integer) As Object

        Dim VAL_SPLIT As String
        Dim VAL_CUT() As String
        Dim HEX_CU() As Integer

        ' Padding to two places is what makes single-digit months, days and times come out as two
        ' digits.
        VAL_SPLIT = DATA1.ToString.PadLeft(2, CChar("0"))
        ReDim VAL_CUT(i - 1)
        ReDim HEX_CU(i - 1)

        For l = 0 To i - 1
            VAL_CUT(l) = VAL_SPLIT.Substring(l, 1)
            HEX_CU(l) = Convert.ToInt32(VAL_CUT(l)) + &H30
        Next l

        Return HEX_CU

    End Function
    ''' <summary>
    ''' Copies one 24-byte glyph from SFM_CHR_BITMAP into FILE2 at &amp;H6003F + INDEX_i *
    ''' &amp;H2000 + CHR_BM + NEXT_ADDR, so the caller's array changes in place; NEXT_ADDR is the
    ''' caller's offset within the entry. TYPE picks the glyph start CHR_bt, and any TYPE other than
    ''' 1, 2 or 3 leaves CHR_bt at 0, the first glyph.
    ''' </summary>
    Sub ビットマップ配列(ByVal TYPE As Integer, ByVal FILE1() As Byte, ByVal FILE2() As Byte, ByVal NEXT_ADDR As Integer, ByVal INDEX_i As Integer, ByVal CHR_i As Integer, ByVal DATA1 As Integer, ByVal DATA2 As Integer)

        Dim CHR_bt As Integer

        If TYPE = 1 Then        'TYPEは0漢字無し／1のみ漢字変換あり（SFM同名ファイル使用）／2 漢字コード必要(外部)
            ' A one-byte code indexes a table of 24-byte glyphs: code 65 starts at 65 * 24 = 1560.
            CHR_bt = FILE1(CHR_i) * 24
        ElseIf TYPE = 2 Then
            ' For a two-byte code, DATA1 is the table base and the first byte minus DATA2 picks a
            ' row of &H1200 bytes (192 glyphs of 24). The second byte minus &H40 picks the glyph
            ' in that row. Example with DATA1 = 0, DATA2 = &H81 and bytes &H82, &H41: 1 * &H1200 +
            ' 1 * 24 = 4632.
            CHR_bt = DATA1 + ((FILE1(CHR_i) - DATA2) * &H1200) + (((FILE1(CHR_i + 1)) - &H40) * 24)
        ElseIf TYPE = 3 Then
            ' TYPE 3 always uses the glyph at &H2A00, whatever FILE1 holds.
            CHR_bt = &H2A00
        End If

        For CHR_BM = 0 To 23

            FILE2(&H6003F + INDEX_i * &H2000 + CHR_BM + NEXT_ADDR) = SFM_CHR_BITMAP(CHR_BM + CHR_bt)

        Next CHR_BM

    End Sub

    ''' <summary>
    ''' Toggles the menus and group boxes that start cassette work. The backup and restore handlers
    ''' switch them off before long hardware work and back on at every exit taken after that.
    ''' </summary>
    Sub ボタンイネーブル(ByVal TF As Boolean)
        オプションToolStripMenuItem.Enabled = TF
        カセット認識テストToolStripMenuItem.Enabled = TF
        GroupBox_書き換え.Enabled = TF
        GroupBox_ROMSRAM.Enabled = TF

    End Sub

    ''' <summary>
    ''' Reads the cassette twice and saves only if both passes give the same CRC32. Each pass builds
    ''' a 4227584-byte image: the 4 MiB ROM from &amp;HC00000 at 0, the &amp;H8000 bytes at
    ''' &amp;H306000 (read with first argument 2) at &amp;H400000, and the hidden sectors of
    ''' &amp;HC00000 and &amp;HE00000 at &amp;H408000 and &amp;H408100. The saved file adds a
    ''' 16-byte trailer, 4227600 bytes in all, the exact size 復元 accepts.
    ''' </summary>
    Private Sub バックアップToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles バックアップToolStripMenuItem1.Click
        Dim METADATA_READ(255) As Byte
        Dim GAMETITLE(255) As Byte
        Dim CRC_CRC(1) As String
        ' Upper bound 4227583 gives length &H408200, exactly the four regions copied in below.
        Dim WriteData2(4227583) As Byte

        If MsgBox("SFメモリのバックアップをしますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question,
               "バックアップ") = vbNo Then
            Exit Sub
        End If

        IO基本設定()
        ' This first probe runs before the progress bar and buttons are touched, so a missing
        ' cassette leaves the UI as it was.
        If デバイス読込(&HC00000) = False Then
            カセット交換ポート設定()
            Exit Sub
        End If

        プログレスバー設定1(0, 12)
        ボタンイネーブル(False)
        LIST_MSG("バックアップ : 読込中(お待ちください）")

        ' Progress steps per pass are 1 + 1 + 2 + 1 + 1 = 6, so two passes reach the maximum of 12
        ' set above.
        For li As Integer = 0 To 1

            IO基本設定()
            If デバイス読込(&HC00000) = False Then
                カセット交換ポート設定()
                ボタンイネーブル(True)
                Exit Sub
            End If
            隠しセクター読込(&HC00000)
            ' ReadData is overwritten by every read, so each sector is cloned before the next read
            ' replaces it.
            METADATA_READ = CType(ReadData.Clone(), Byte())
            プログレスバー設定2(1)

            IO基本設定()
            If デバイス読込(&HE00000) = False Then
                カセット交換ポート設定()
                ボタンイネーブル(True)
                Exit Sub
            End If
            隠しセクター読込(&HE00000)
            Dim CHIP1_VE As Byte() = CType(ReadData.Clone(), Byte())
            プログレスバー設定2(1)

            ' Sent in each pass before the bulk reads, so both passes read from the same device
            ' state.
            One_Command(&H2400, 2, 15, 7)
            'BS用
            One_Command(&H2400, 4, 15, 7)

            ROM_SRAM読込(0, &HC00000, &H400000, 9, 0)
            ' Only the first &H400000 bytes of ReadData are copied, giving WriteData2 exactly 4
            ' MiB at offset 0.
            Array.Copy(ReadData, 0, WriteData2, 0, &H400000)
            プログレスバー設定2(2)

            ROM_SRAM読込(2, &H306000, &H8000, 9, 0)
            Array.Copy(ReadData, 0, WriteData2, &H400000, &H8000)

            Array.Copy(METADATA_READ, 0, WriteData2, &H408000, &H100)
            Array.Copy(CHIP1_VE, 0, WriteData2, &H408100, &H100)

            プログレスバー設定2(1)

            ' The two passes are compared as the strings CRC計算 returns.
            CRC_CRC(li) = CRC計算(WriteData2, 0, WriteData2.Length - 1)
            プログレスバー設定2(1)
        Next li

        ' A mismatch means two reads of the same cassette differed, so nothing is saved and the
        ' user is told to clean the contacts.
        If CRC_CRC(0) <> CRC_CRC(1) Then
            LIST_MSG("読込が不安定です。")
            LIST_COLOR(Color.Red)
            LIST_MSG("カートリッジの端子を接点復活剤で綺麗にしてから再度バックアップしてください。")
            LIST_COLOR(Color.Red)

            LIST_MSG("")
            ボタンイネーブル(True)
            カセット交換ポート設定()
            プログレスバー設定3()
            Exit Sub
        End If

        ' The CRC text is parsed as hex into a signed Int32; values from 80000000 up become
        ' negative, but the shifts followed by And &HFF still yield the four original bytes, most
        ' significant first. Example: "1A2B3C4D" gives b1..b4 = &H1A, &H2B, &H3C, &H4D.
        Dim data As Integer = Convert.ToInt32(CRC_CRC(0), 16)

        Dim b1 As Integer = (data >> 24) And &HFF
        Dim b2 As Integer = (data >> 16) And &HFF
        Dim b3 As Integer = (data >> 8) And &HFF
        Dim b4 As Integer = data And &HFF

        ' Grows the image to &H408210 bytes. The CRC above covers only the first &H408200, and
        ' &H408209–&H40820F stay 0.
        ReDim Preserve WriteData2(&H40820F)
        ' The ID and the big-endian CRC go at the same offsets 復元 checks.
        WriteData2(&H408200) = &H53        'ID(SFMBU)
        WriteData2(&H408201) = &H46        'ID(SFMBU)
        WriteData2(&H408202) = &H4D        'ID(SFMBU)
        WriteData2(&H408203) = &H42        'ID(SFMBU)
        WriteData2(&H408204) = &H55        'ID(SFMBU)
        WriteData2(&H408205) = b1       'CRC32
        WriteData2(&H408206) = b2       'CRC32
        WriteData2(&H408207) = b3       'CRC32
        WriteData2(&H408208) = b4       'CRC32

        LIST_MSG("バックアップ : 保存するファイル名を入力して下さい")

        ' Saving or cancelling both fall through to re-enable the buttons and release the port.
        If ファイル保存(WriteData2, "SFメモリバックアップ", "sfbファイル|*.sfb") = True Then
            LIST_MSG("バックアップ : 保存完了")
        Else
            LIST_MSG("バックアップ : 保存キャンセル")
        End If

        LIST_MSG("")
        ボタンイネーブル(True)
        カセット交換ポート設定()
        プログレスバー設定3()
    End Sub

    ''' <summary>
    ''' After both chips respond, loads a .sfb file and validates it in three steps: size 4227600,
    ''' the ID bytes at &amp;H408200, then the stored CRC against the first &amp;H408200 bytes. Any
    ''' failure stops before anything is written. The file is then split into the regions the backup
    ''' wrote. フラッシュ書込み flashes the ROM and both hidden sectors, and the &amp;H8000 save area is
    ''' written and checked by read-back CRC.
    ''' </summary>
    Private Sub 復元ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 復元ToolStripMenuItem.Click
        ' Buffers sized to the backup layout: 4 MiB ROM, 32 KiB save area and two 256-byte
        ' sectors.
        Dim METADATA_WR(4194303) As Byte
        Dim VE_DATA_WR(32767) As Byte
        Dim ST_META_WR(255) As Byte
        Dim ST_VE_WR(255) As Byte

        If MsgBox("SFメモリを復元しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question,
               "復元") = vbNo Then
            Exit Sub
        End If


        IO基本設定()

        If デバイス読込(&HC00000) = False Then
            カセット交換ポート設定()
            Exit Sub
        End If


        If デバイス読込(&HE00000) = False Then
            カセット交換ポート設定()
            Exit Sub
        End If

        書き込むファイル("sfbファイル|*.sfb")

        If ファイルデータ = True Then
            ' ReDim Preserve to the current upper bound leaves the length unchanged.
            ReDim Preserve WriteData(WriteData.Length - 1)

            ボタンイネーブル(False)

            ' 4227600 is &H408210: the image plus the trailer the backup handler appends.
            If WriteData.Length <> 4227600 Then
                LIST_MSG("SFメモリのバックアップファイルではありません。[ERR:1]")
                LIST_COLOR(Color.Red)
                LIST_MSG("")
                ボタンイネーブル(True)
                Exit Sub
            ElseIf WriteData(&H408200) <> &H53 OrElse WriteData(&H408201) <> &H46 OrElse WriteData(&H408202) <> &H4D OrElse WriteData(&H408203) <> &H42 OrElse WriteData(&H408204) <> &H55 Then
                LIST_MSG("SFメモリのバックアップファイルではありません。[ERR:2]")
                LIST_COLOR(Color.Red)

                LIST_MSG("")
                ボタンイネーブル(True)
                Exit Sub
            Else

                ' Rebuilds the stored CRC as eight hex digits, each byte padded to two. Hex gives
                ' uppercase, so the comparison only succeeds if CRC計算 returns the same case and
                ' zero padding.
                Dim b1 As String = Hex(WriteData(&H408205)).PadLeft(2, CChar("0"))
                Dim b2 As String = Hex(WriteData(&H408206)).PadLeft(2, CChar("0"))
                Dim b3 As String = Hex(WriteData(&H408207)).PadLeft(2, CChar("0"))
                Dim b4 As String = Hex(WriteData(&H408208)).PadLeft(2, CChar("0"))

                Dim CRC32 As String = b1 & b2 & b3 & b4

                ' End index &H4081FF covers the same &H408200 bytes the backup CRC was taken over,
                ' leaving out the trailer.
                If CRC計算(WriteData, 0, &H4081FF) <> CRC32 Then
                    LIST_MSG("SFメモリのバックアップファイルではありません。[ERR:3]")
                    LIST_COLOR(Color.Red)


                    LIST_MSG("")
                    ボタンイネーブル(True)
                    Exit Sub
                End If

                ' Drops the 16-byte trailer so only image data remains.
                ReDim Preserve WriteData(&H4081FF)

                LIST_MSG("■SFメモリ 復元開始")
                LIST_MSG("")

                Array.Copy(WriteData, 0, METADATA_WR, 0, &H400000)
                Array.Copy(WriteData, &H400000, VE_DATA_WR, 0, &H8000)
                Array.Copy(WriteData, &H408000, ST_META_WR, 0, &H100)
                Array.Copy(WriteData, &H408100, ST_VE_WR, 0, &H100)

                フラッシュ書込み(METADATA_WR, ST_META_WR, ST_VE_WR, True)

                ' When フラッシュ書込み flags a cassette recognition error, the save area is not written.
                If カセット認識エラー = True Then
                    カセット交換ポート設定()
                    ボタンイネーブル(True)
                    Exit Sub
                End If


                ' WriteData is reused as the save-area source, so it becomes a fresh &H8000-byte
                ' buffer; its length also sets the progress range below.
                ReDim WriteData(&H7FFF)
                Array.Copy(VE_DATA_WR, 0, WriteData, 0, &H8000)

                LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " 7E0000 セーブ 書込中")
                My.Application.DoEvents()


                プログレスバー設定1(0, WriteData.Length - 1)
                ' Writes with first argument 2 at &H306000, the same place the backup read the
                ' save area from. It is then read back with the same arguments for comparison.
                SRAM_WRITE2(2, &H306000, &H8000, 1, 9)

                ROM_SRAM読込(2, &H306000, &H8000, 9, 0)

                Dim CRC_W As String = CRC計算(WriteData, 0, WriteData.Length - 1)
                Dim CRC_R As String = CRC計算(ReadData, 0, ReadData.Length - 1)

                ' Slot 4 of CRC判定 records the save-area result for 書き換えCRC判定 below.
                If CRC_W = CRC_R Then
                    LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " 7E0000 セーブ 書込完了 [CRC32一致]")
                    CRC判定(4) = True
                Else

                    LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " 7E0000 セーブ 書込完了 [CRC32不一致]")
                    LIST_COLOR(Color.Red)
                    CRC判定(4) = False
                End If

                LIST_MSG("")
                書き換えCRC判定("正常に復元されました")
                LIST_MSG("")
                LIST_MSG("■SFメモリ 復元終了")
                LIST_MSG("")
                プログレスバー設定3()

                ボタンイネーブル(True)
                カセット交換ポート設定()
            End If
        Else
            カセット交換ポート設定()
        End If

    End Sub

    ''' <summary>
    ''' Dumps the multi-menu program. After both chips respond, it sends the command marked for the
    ''' multi index and reads the first &amp;H8000 bytes from &amp;HC00000. The title at &amp;H7FC0
    ''' must match the menu title string; if it does, &amp;H80000 bytes (512 KiB) are read and
    ''' offered for saving as .smc. Any other cassette gets a warning box and nothing more is read.
    ''' </summary>
    Private Sub メニュー吸い出しToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles メニュー吸い出しToolStripMenuItem.Click

        IO基本設定()
        If デバイス読込(&HC00000) = False Then
            カセット交換ポート設定()
            Exit Sub
        End If


        If デバイス読込(&HE00000) = False Then
            カセット交換ポート設定()
            Exit Sub
        End If

        'INDEXマルチ
        One_Command(&H2400, 5, 15, 7)

        'マルチメニューかチェックする
        ROM_SRAM読込(0, &HC00000, &H8000, 9, 0)

        ' The comparison is exact, trailing spaces included, against what SAV_ROM_TITLE returns
        ' for 20 bytes at &H7FC0.
        If SAV_ROM_TITLE(ReadData, &H7FC0, 20) <> "MENU PROGRAM         " Then
            MsgBox("このSFメモリカセットにはマルチメニュー(MENU PROGRAM)がありません。" & vbCrLf & "複数ゲームが入ったSFメモリカセットをセットしてください。", MsgBoxStyle.Exclamation, "マルチメニューエラー")
            カセット交換ポート設定()
            Exit Sub
        End If

        LIST_MSG("マルチメニュー：吸い出し中")
        ' DoEvents lets the list show the message before the long read blocks the UI thread.
        My.Application.DoEvents()


        'ROMデータ読込
        ROM_SRAM読込(0, &HC00000, &H80000, 9, 0)

        LIST_MSG("マルチメニュー：保存するファイル名を入力して下さい")

        ' The whole of ReadData from the 512 KiB read is what gets saved.
        If ファイル保存(ReadData, "MENU PROGRAM", "smcファイル|*.smc") = True Then
            LIST_MSG("マルチメニュー：吸い出し完了")
        Else
            LIST_MSG("マルチメニュー：吸い出し完了(保存キャンセル)")
        End If
        LIST_MSG("")

    End Sub


    ''' <summary>
    ''' A new dialog instance is shown modally each time, owned by this form.
    ''' </summary>
    Private Sub SFメモリコピー品判定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SFメモリコピー品判定ToolStripMenuItem.Click
        Dim コピー品判定Dialog As New コピー品判定
        コピー品判定Dialog.ShowDialog(Me)


    End Sub

    Private Sub SFメモリブートセクター情報ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SFメモリブートセクター情報ToolStripMenuItem.Click
        Dim ブートセクター情報Dialog As New ブートセクター情報
        ブートセクター情報Dialog.ShowDialog(Me)
    End Sub


    ''' <summary>
    ''' The tab is chosen before Show so the shared default form instance opens on tab 0; the ST010
    ''' and SPC7110 handlers below open the same form on tabs 1 and 2.
    ''' </summary>
    Private Sub ツクール読込書込ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ツクール読込書込ToolStripMenuItem.Click
        特殊カセット読書.TabControl1.SelectedIndex = 0
        特殊カセット読書.Show()

    End Sub

    Private Sub スーファミToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles スーファミToolStripMenuItem.Click
        スーファミターボ読書.Show()

    End Sub

    Private Sub ST010011018セーブデータ読込書込ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ST010011018セーブデータ読込書込ToolStripMenuItem.Click
        特殊カセット読書.TabControl1.SelectedIndex = 1
        特殊カセット読書.Show()

    End Sub

    Private Sub SPC7110セーブデータ読込書込ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SPC7110セーブデータ読込書込ToolStripMenuItem.Click
        特殊カセット読書.TabControl1.SelectedIndex = 2
        特殊カセット読書.Show()

    End Sub


    Private Sub NPタイトルToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NPタイトルToolStripMenuItem.Click

        NPリスト.Show()

    End Sub


    ''' <summary>
    ''' The chip 1 and chip 2 ID probes differ only in the bank passed to デバイス2.
    ''' </summary>
    Private Sub デバッグ_デバイス読込_チップ1C00000_Click(sender As Object, e As EventArgs) Handles デバッグ_デバイス読込_チップ1C00000.Click
        デバイス2(&HC00000)
    End Sub

    Private Sub デバッグ_デバイス読込_チップ2E00000_Click(sender As Object, e As EventArgs) Handles デバッグ_デバイス読込_チップ2E00000.Click
        デバイス2(&HE00000)
    End Sub

    ''' <summary>
    ''' Reads 256 bytes of ID data from the chip at BANK_ADDR and lists bytes 0, 2 and 4 in hex. It
    ''' drives the port primitives directly instead of going through デバイス読込, and ends with
    ''' Reset_Command on the same bank before the port is released.
    ''' </summary>
    Sub デバイス2(ByVal BANK_ADDR As Integer)
        Dim 入力 As Integer
        Dim Data1(64) As Byte

        IO基本設定()

        One_Command(&H2400, 4, 15, 7)
        Three_Command(BANK_ADDR, &H90)
        ' A new 256-byte ReadData buffer is what カメレオンデータ読取 fills below.
        ReadData = New Byte(255) {}

        入力 = &HFE
        カメレオン入出力ポート設定(入力)
        カメレオン制御ポート設定(&H9)

        アドレス設定(BANK_ADDR)

        ' Only the first 8 of Data1's 65 bytes are sent. Bytes 4 and 7 carry BANK_ADDR's middle
        ' and high bytes: &H00 and &HC0 for &HC00000, &H00 and &HE0 for &HE00000.
        Data1(0) = &H60
        Data1(1) = &H0
        Data1(2) = &H4
        Data1(3) = &H0
        Data1(4) = (BANK_ADDR >> 8) And &HFF
        Data1(5) = &H0
        Data1(6) = &H9
        Data1(7) = (BANK_ADDR >> 16) And &HFF
        カメレオンコマンド書込(Data1, 8)

        カメレオンデータ読取(ReadData, 256)

        入力 = &HFF
        カメレオン入出力ポート設定(入力)

        カメレオン制御ポート設定(&HF)

        ' Hex prints without leading zeros, so a byte of 5 shows as 5.
        LIST_MSG(Hex(BANK_ADDR) & "エリア")
        LIST_MSG("■メーカー : " & Hex(ReadData(0)))
        LIST_MSG("■デバイス : " & Hex(ReadData(2)))
        LIST_MSG("■セクタープロテクト : " & Hex(ReadData(4)))
        LIST_MSG("")

        Reset_Command(BANK_ADDR)

        カセット交換ポート設定()

    End Sub

    ''' <summary>
    ''' Debug read of the hidden 256-byte sector of &amp;HC00000, dumped under the display base
    ''' &amp;HC0FF00 with its CRC listed. The &amp;HE00000 handler below is the same with base
    ''' &amp;HE0FF00.
    ''' </summary>
    Private Sub デバッグ_ブートセクター読込_チップ1C00000_Click(sender As Object, e As EventArgs) Handles デバッグ_ブートセクター読込_チップ1C00000.Click
        IO基本設定()

        If デバイス読込(&HC00000) = False Then
            カセット交換ポート設定()
            Exit Sub
        End If


        隠しセクター読込(&HC00000)

        ダンプ表示2(&HC0FF00, 256)

        LIST_MSG("CRC : " & CRC計算(ReadData, 0, ReadData.Length - 1))
        LIST_MSG("")


        カセット交換ポート設定()

    End Sub

    Private Sub デバッグ_ブートセクター読込_チップ2E00000_Click(sender As Object, e As EventArgs) Handles デバッグ_ブートセクター読込_チップ2E00000.Click
        IO基本設定()

        If デバイス読込(&HE00000) = False Then
            カセット交換ポート設定()
            Exit Sub
        End If

        隠しセクター読込(&HE00000)

        ダンプ表示2(&HE0FF00, 256)

        LIST_MSG("CRC : " & CRC計算(ReadData, 0, ReadData.Length - 1))
        LIST_MSG("")

        カセット交換ポート設定()

    End Sub

    ''' <summary>
    ''' Debug write of a file to the hidden sector of &amp;HC00000, verified by comparing the CRC of
    ''' the written buffer with that of the sector read back. The &amp;HE00000 handler below differs
    ''' only in the bank.
    ''' </summary>
    Private Sub デバッグ_ブートセクター書込_チップ1C00000_Click(sender As Object, e As EventArgs) Handles デバッグ_ブートセクター書込_チップ1C00000.Click

        書き込むファイル("")

        If ファイルデータ = True Then
            ' ReDim Preserve(255) makes the buffer exactly 256 bytes: a shorter file is padded
            ' with zeros, a longer one cut, and that buffer is both written and compared.
            ReDim Preserve WriteData(255)

            IO基本設定()

            If デバイス読込(&HC00000) = False Then
                カセット交換ポート設定()
                Exit Sub
            End If


            隠しセクター書込(WriteData, &HC00000)
            隠しセクター読込(&HC00000)
            Dim CRC_W As String = CRC計算(WriteData, 0, WriteData.Length - 1)
            Dim CRC_R As String = CRC計算(ReadData, 0, ReadData.Length - 1)

            If CRC_W = CRC_R Then
                LIST_MSG("書込完了 [CRC32一致]")
            Else

                LIST_MSG("書込完了 [CRC32不一致]")
                LIST_COLOR(Color.Red)
            End If

            LIST_MSG("")
            カセット交換ポート設定()

        End If


    End Sub

    Private Sub デバッグ_ブートセクター書込_チップ2E00000_Click(sender As Object, e As EventArgs) Handles デバッグ_ブートセクター書込_チップ2E00000.Click

        書き込むファイル("")

        If ファイルデータ = True Then
            ' Same 256-byte padding or cutting as the chip 1 handler.
            ReDim Preserve WriteData(255)

            IO基本設定()

            If デバイス読込(&HE00000) = False Then
                カセット交換ポート設定()
                Exit Sub
            End If


            隠しセクター書込(WriteData, &HE00000)

            隠しセクター読込(&HE00000)

            Dim CRC_W As String = CRC計算(WriteData, 0, WriteData.Length - 1)
            Dim CRC_R As String = CRC計算(ReadData, 0, ReadData.Length - 1)

            If CRC_W = CRC_R Then
                LIST_MSG("書込完了 [CRC32一致]")
            Else

                LIST_MSG("書込完了 [CRC32不一致]")
                LIST_COLOR(Color.Red)
            End If

            LIST_MSG("")
            カセット交換ポート設定()

        End If

    End Sub

    ''' <summary>
    ''' Debug write of a whole file to &amp;HC00000 through SFM書込, then reads back the same number
    ''' of bytes and compares CRCs; the file length is not checked against the chip size here.
    ''' </summary>
    Private Sub デバッグ_チップ書込_チップ1C00000_Click(sender As Object, e As EventArgs) Handles デバッグ_チップ書込_チップ1C00000.Click

        書き込むファイル("")

        If ファイルデータ = True Then
            ' ReDim Preserve to the current upper bound keeps the file length as loaded.
            ReDim Preserve WriteData(WriteData.Length - 1)

            IO基本設定()

            If デバイス読込(&HC00000) = False Then
                カセット交換ポート設定()
                Exit Sub
            End If


            プログレスバー設定1(0, WriteData.Length - 1)

            SFM書込(WriteData, &HC00000)

            ' DoEvents lets the UI repaint between the write and the long read-back.
            My.Application.DoEvents()

            ' Reading back WriteData.Length bytes makes both CRCs cover the same span.
            ROM_SRAM読込(0, &HC00000, WriteData.Length, 9, 0)

            Dim CRC_W As String = CRC計算(WriteData, 0, WriteData.Length - 1)
            Dim CRC_R As String = CRC計算(ReadData, 0, ReadData.Length - 1)

            If CRC_W = CRC_R Then
                LIST_MSG("書込完了 [CRC32一致]")
            Else

                LIST_MSG("書込完了 [CRC32不一致]")
                LIST_COLOR(Color.Red)
            End If

            LIST_MSG("")
            プログレスバー設定3()
            カセット交換ポート設定()

        End If

    End Sub
End Class
End Namespace

Namespace SFメモリ書換2_カメレオン
''' <summary>
''' Helpers and globals shared by Form1 and the dialogs: the log, CRC32, file dialogs, the dump,
''' the progress bar, titles and the hidden-sector fields.
''' </summary>
Public Module 共通

    ''' <summary>
    ''' Set by 書き込むファイル: True only when the user confirmed the open dialog, and only then does
    ''' WriteData hold that file's bytes, so callers test this before using WriteData.
    ''' </summary>
    Public ファイルデータ As Boolean                '書き込むファイルの結果
    ''' <summary>
    ''' Both hold integer text; R_NO formats and advances the running number in (0), while (1) is
    ''' printed as the total.
    ''' </summary>
    Public 通番号(1) As String                    '0:通し番号 1:総数
    Public HEAD_MANU() As Byte                   '手動設定ヘッダ
    Public ROMサイズ手動 As Integer
    Public ファイル名手動 As String
    Public 手動設定_TF As Boolean
    Public SFM_CHR_BITMAP() As Byte              'マルチメニュー用フォント
    Public meka(255) As String                   'メーカー名

    ''' <summary>
    ''' ダンプ表示2 indexes these two tables by byte value, so both init routines must have run before
    ''' any dump; until then every entry is Nothing.
    ''' </summary>
    Private 表示１６進文字列(255) As String
    Private 表示文字列(255) As String
    ''' <summary>
    ''' Built on the first CRC計算 call and reused by every later call.
    ''' </summary>
    Private CRCテーブル() As UInteger

    ''' <summary>
    ''' Adds one row and scrolls it into view; LIST_COLOR colours the last row, so it has to follow
    ''' the LIST_MSG it is meant to colour.
    ''' </summary>
    Public Sub LIST_MSG(ByVal MSG As String)
        Form1.ListView1.Items.Add(MSG)
        Form1.ListView1.EnsureVisible(Form1.ListView1.Items.Count - 1)
    End Sub

    Public Sub LIST_COLOR(ByVal COLOR As Color)
        Form1.ListView1.Items(Form1.ListView1.Items.Count - 1).ForeColor = COLOR
    End Sub

    'CRC32(DATA(FIRST)～DATA(LAST))、16進8桁
    Public Function CRC計算(ByVal DATA() As Byte, ByVal FIRST As Integer, ByVal LAST As Integer) As String
        ' Standard reflected CRC-32 table: each entry is its index shifted right eight times,
        ' xoring in &HEDB88320 whenever the low bit was set.
        If CRCテーブル Is Nothing Then
            ReDim CRCテーブル(255)
            For i As Integer = 0 To 255
                Dim c As UInteger = CUInt(i)
                For k As Integer = 0 To 7
                    c = If((c And 1UI) <> 0, &HEDB88320UI Xor (c >> 1), c >> 1)
                Next
                CRCテーブル(i) = c
            Next
        End If
        ' The register starts at all ones and is inverted at the end. DATA(FIRST) to DATA(LAST)
        ' are inclusive, so the ASCII bytes "123456789" give CBF43926, and LAST below FIRST gives
        ' 00000000.
        Dim CRC As UInteger = &HFFFFFFFFUI
        For i As Integer = FIRST To LAST
            CRC = CRCテーブル(CInt((CRC Xor DATA(i)) And &HFFUI)) Xor (CRC >> 8)
        Next
        Return Hex(CRC Xor &HFFFFFFFFUI).PadLeft(8, "0"c)
    End Function

    '通し番号を2桁で返し、1進める
    Public Function R_NO(ByRef NO As String) As String
        ' NO is ByRef, so each call advances the caller's counter: "7" returns "07" and leaves NO
        ' as "8".
        R_NO = CInt(NO).ToString("00")
        NO = CStr(CInt(NO) + 1)
    End Function

    Public Function SAV_ROM_TITLE(ByVal DATA() As Byte, ByVal ADDR As Integer, ByVal SIZE As Integer) As String
        ' Decodes SIZE + 1 bytes as code page 932, so SIZE 20 covers ADDR to ADDR + 20, 21
        ' characters.
        Return System.Text.Encoding.GetEncoding(932).GetString(DATA, ADDR, SIZE + 1)
    End Function

    '隠しセクター(ReadData)の項目 0:SRAM 1:Fブロック数-1 2:モード 3:F開始位置 4:B開始位置
    Public Function Hideen_MRS(ByVal OFFSET As Integer) As Integer()
        ' OFFSET is the start of an 8-byte entry, and ReadData must reach OFFSET + 6.
        Dim MRS(4) As Integer
        ' Bits 0-1, 2-4 and 6-7 of the first byte; &H45 (0100 0101) gives 1, 1 and 1, and bit 5 is
        ' ignored.
        MRS(0) = ReadData(OFFSET) And &H3
        MRS(1) = (ReadData(OFFSET) >> 2) And &H7
        MRS(2) = (ReadData(OFFSET) >> 6) And &H3
        ' Byte 6 splits into nibbles, so &H37 gives 3 and 7.
        MRS(3) = ReadData(OFFSET + 6) >> 4
        MRS(4) = ReadData(OFFSET + 6) And &HF
        Return MRS
    End Function

    Public Function ファイル保存(ByVal DATA() As Byte, ByVal NAME As String, ByVal FILTER As String) As Boolean
        ' A title read from a cassette is padded with NUL bytes; the name ends at the first one.
        Form1.SaveFileDialog1.FileName = NAME.Split(ChrW(0))(0)
        ' An empty filter falls back to all files.
        Form1.SaveFileDialog1.Filter = If(FILTER = "", "すべてのファイル|*.*", FILTER)
        ' Cancelling returns False and writes nothing; otherwise the whole DATA array is written
        ' as it stands, replacing any existing file.
        If Form1.SaveFileDialog1.ShowDialog(Form1) <> DialogResult.OK Then Return False
        IO.File.WriteAllBytes(Form1.SaveFileDialog1.FileName, DATA)
        Return True
    End Function

    Public Sub 書き込むファイル(ByVal FILTER As String)
        ' On cancel WriteData keeps its previous contents and only ファイルデータ turns False.
        Using OPEN As New OpenFileDialog()
            OPEN.Filter = If(FILTER = "", "すべてのファイル|*.*", FILTER)
            ファイルデータ = (OPEN.ShowDialog(Form1) = DialogResult.OK)
            If ファイルデータ Then WriteData = IO.File.ReadAllBytes(OPEN.FileName)
        End Using
    End Sub

    Public Sub 表示１６進文字列テーブル初期設定()
        ' Entries read "00" to "FF", two uppercase hex digits.
        For i As Integer = 0 To 255
            表示１６進文字列(i) = Hex(i).PadLeft(2, "0"c)
        Next
    End Sub

    Public Sub 表示文字列テーブル初期設定()
        ' Only printable ASCII &H20 to &H7E shows as itself; every other byte shows as ".".
        For i As Integer = 0 To 255
            表示文字列(i) = If(i >= &H20 AndAlso i <= &H7E, ChrW(i).ToString(), ".")
        Next
    End Sub

    'ReadData(0～SIZE-1)を16バイト毎にダンプ表示(アドレスはADDRから)
    Public Sub ダンプ表示2(ByVal ADDR As Integer, ByVal SIZE As Integer)
        Form1.ListView1.BeginUpdate()
        ' Reads ReadData from index 0 whatever ADDR is, so SIZE must not exceed its length. A
        ' short last line is padded to 48, the width of 16 "XX " cells, keeping the text column
        ' aligned; with ADDR &HC00000 the second line is labelled C00010.
        For LINE As Integer = 0 To SIZE - 1 Step 16
            Dim HEX_STR As String = ""
            Dim CHR_STR As String = ""
            For i As Integer = LINE To Math.Min(LINE + 15, SIZE - 1)
                HEX_STR &= 表示１６進文字列(ReadData(i)) & " "
                CHR_STR &= 表示文字列(ReadData(i))
            Next
            LIST_MSG(Hex(ADDR + LINE).PadLeft(6, "0"c) & " : " & HEX_STR.PadRight(48) & ": " & CHR_STR)
        Next
        Form1.ListView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Resets Value to MIN; a run is 設定1 once, 設定2 per chunk, then 設定3.
    ''' </summary>
    Public Sub プログレスバー設定1(ByVal MIN As Integer, ByVal MAX As Integer)
        Form1.ProgressBar1.Minimum = MIN
        Form1.ProgressBar1.Maximum = MAX
        Form1.ProgressBar1.Value = MIN
    End Sub

    Public Sub プログレスバー設定2(ByVal SIZE As Integer)
        ' Clamped, so a final step that would pass Maximum stops on it instead of throwing.
        Form1.ProgressBar1.Value = Math.Min(Form1.ProgressBar1.Value + SIZE, Form1.ProgressBar1.Maximum)
    End Sub

    Public Sub プログレスバー設定3()
        Form1.ProgressBar1.Value = Form1.ProgressBar1.Minimum
    End Sub

    'メーカーコード一覧(ヘッダのメーカーコード)、一覧にないコードは""
    Public Sub Setmeka()
        ' Every slot is cleared first, so any code not assigned below reads as "". Some names sit
        ' under more than one code.
        For i As Integer = 0 To 255
            meka(i) = ""
        Next
        meka(&H01) = "Nintendo"
        meka(&H08) = "Capcom"
        meka(&H09) = "Hot-B"
        meka(&H0A) = "Jaleco"
        meka(&H0B) = "Coconuts Japan"
        meka(&H0C) = "Elite Systems"
        meka(&H13) = "Electronic Arts"
        meka(&H18) = "Hudson Soft"
        meka(&H19) = "B-AI"
        meka(&H1A) = "Yanoman"
        meka(&H1F) = "Virgin"
        meka(&H24) = "PCM Complete"
        meka(&H25) = "San-X"
        meka(&H28) = "Kemco"
        meka(&H29) = "Seta"
        meka(&H30) = "Infogrames"
        meka(&H31) = "Nintendo"
        meka(&H32) = "Bandai"
        meka(&H34) = "Konami"
        meka(&H35) = "Hector"
        meka(&H38) = "Capcom"
        meka(&H39) = "Banpresto"
        meka(&H3C) = "Entertainment International"
        meka(&H3E) = "Gremlin"
        meka(&H41) = "Ubi Soft"
        meka(&H42) = "Atlus"
        meka(&H44) = "Malibu"
        meka(&H46) = "Angel"
        meka(&H49) = "Irem"
        meka(&H4A) = "Virgin"
        meka(&H4F) = "U.S. Gold"
        meka(&H50) = "Absolute"
        meka(&H51) = "Acclaim"
        meka(&H52) = "Activision"
        meka(&H53) = "American Sammy"
        meka(&H54) = "GameTek"
        meka(&H56) = "LJN"
        meka(&H59) = "Milton Bradley"
        meka(&H5A) = "Mindscape"
        meka(&H5B) = "Romstar"
        meka(&H5C) = "Naxat Soft"
        meka(&H5D) = "Tradewest"
        meka(&H60) = "Titus"
        meka(&H61) = "Virgin"
        meka(&H67) = "Ocean"
        meka(&H69) = "Electronic Arts"
        meka(&H6F) = "Electro Brain"
        meka(&H70) = "Infogrames"
        meka(&H71) = "Interplay"
        meka(&H72) = "Broderbund"
        meka(&H78) = "THQ"
        meka(&H79) = "Accolade"
        meka(&H7C) = "MicroProse"
        meka(&H7F) = "Kemco"
        meka(&H80) = "Misawa Entertainment"
        meka(&H86) = "Tokuma Shoten Intermedia"
        meka(&H8B) = "Bullet-Proof Software"
        meka(&H8C) = "Vic Tokai"
        meka(&H8F) = "I'Max"
        meka(&H91) = "Chunsoft"
        meka(&H92) = "Video System"
        meka(&H95) = "Varie"
        meka(&H97) = "Kaneko"
        meka(&H99) = "Arc"
        meka(&H9A) = "Nihon Bussan"
        meka(&H9B) = "Tecmo"
        meka(&H9C) = "Imagineer"
        meka(&H9D) = "Banpresto"
        meka(&HA1) = "Hori Electric"
        meka(&HA2) = "Bandai"
        meka(&HA4) = "Konami"
        meka(&HA7) = "Takara"
        meka(&HA9) = "Technos Japan"
        meka(&HAC) = "Toei Animation"
        meka(&HAD) = "Toho"
        meka(&HAF) = "Namco"
        meka(&HB0) = "Acclaim"
        meka(&HB1) = "ASCII"
        meka(&HB2) = "Bandai"
        meka(&HB4) = "Enix"
        meka(&HB6) = "HAL Laboratory"
        meka(&HB7) = "SNK"
        meka(&HB9) = "Pony Canyon"
        meka(&HBA) = "Culture Brain"
        meka(&HBB) = "Sunsoft"
        meka(&HBD) = "Sony Imagesoft"
        meka(&HBF) = "Sammy"
        meka(&HC0) = "Taito"
        meka(&HC2) = "Kemco"
        meka(&HC3) = "Square"
        meka(&HC4) = "Tokuma Shoten Intermedia"
        meka(&HC5) = "Data East"
        meka(&HC6) = "Tonkin House"
        meka(&HC8) = "Koei"
        meka(&HCB) = "Vap"
        meka(&HCC) = "Use Corporation"
        meka(&HCD) = "Meldac"
        meka(&HCE) = "Pony Canyon"
        meka(&HCF) = "Angel"
        meka(&HD0) = "Taito"
        meka(&HD1) = "Sofel"
        meka(&HD2) = "Quest"
        meka(&HD3) = "Sigma Enterprises"
        meka(&HD4) = "Ask Kodansha"
        meka(&HD6) = "Naxat Soft"
        meka(&HD9) = "Banpresto"
        meka(&HDA) = "Tomy"
        meka(&HDD) = "NCS"
        meka(&HDE) = "Human"
        meka(&HDF) = "Altron"
        meka(&HE0) = "Jaleco"
        meka(&HE1) = "Towa Chiki"
        meka(&HE2) = "Yutaka"
        meka(&HE5) = "Epoch"
        meka(&HE7) = "Athena"
        meka(&HE8) = "Asmik"
        meka(&HE9) = "Natsume"
        meka(&HEA) = "King Records"
        meka(&HEB) = "Atlus"
        meka(&HEC) = "Epic/Sony Records"
        meka(&HEE) = "IGS"
    End Sub

End Module
End Namespace

Namespace SFメモリ書換2_カメレオン
''' <summary>
''' The device layer: the cassette reader is reached only through DLL_USB_INIT, DLL_USB_CLOSE,
''' DLL_USB_WRITE and DLL_USB_READ (../shared/device.md).
''' </summary>
Public Module デバイス

    ''' <summary>
    ''' Passed to every DLL_USB_WRITE and DLL_USB_READ call.
    ''' </summary>
    Public CUSB_HANDLE As Integer                'USBポートオープンハンドル
    ''' <summary>
    ''' カメレオン初期設定 touches the ports only while this is &amp;H1.
    ''' </summary>
    Public オープンＳＷ As Integer                 '1=オープン 0=クローズ
    ''' <summary>
    ''' Each read routine replaces this with a new array, so a later read discards what an earlier
    ''' one left.
    ''' </summary>
    Public ReadData() As Byte                    '最後に読み込んだデータ
    ''' <summary>
    ''' Source for SRAM_WRITE2, filled by 書き込むファイル.
    ''' </summary>
    Public WriteData() As Byte                   '書き込むデータ

    Public Sub カメレオンコマンド書込(ByVal BUF() As Byte, ByVal SIZE As Integer)
        DLL_USB_WRITE(CUSB_HANDLE, BUF, SIZE)
    End Sub

    Public Sub カメレオンデータ読取(ByVal BUF() As Byte, ByVal SIZE As Integer)
        DLL_USB_READ(CUSB_HANDLE, BUF, SIZE)
    End Sub

    ''' <summary>
    ''' Two-byte command: opcode, then value; CByte throws for values outside 0 to 255.
    ''' </summary>
    Public Sub カメレオン入出力ポート設定(ByVal DATA As Integer)
        カメレオンコマンド書込(New Byte() {&H10, CByte(DATA)}, 2)
    End Sub

    Public Sub カメレオン制御ポート設定(ByVal DATA As Integer)
        カメレオンコマンド書込(New Byte() {&H20, CByte(DATA)}, 2)
    End Sub

    ''' <summary>
    ''' 24-bit address, low byte first: &amp;HC00000 is sent as 50 00 00 C0, and higher bits are
    ''' dropped.
    ''' </summary>
    Public Sub アドレス設定(ByVal ADDR As Integer)
        カメレオンコマンド書込(New Byte() {&H50, CByte(ADDR And &HFF), CByte((ADDR >> 8) And &HFF), CByte((ADDR >> 16) And &HFF)}, 4)
    End Sub

    '1バイト書込(バス)
    Public Sub One_Command(ByVal ADDR As Integer, ByVal DATA As Integer, ByVal CNT1 As Integer, ByVal CNT2 As Integer)
        アドレス設定(ADDR)
        カメレオン入出力ポート設定(&HFE)
        カメレオンコマンド書込(New Byte() {&H30, CByte(DATA)}, 2)
        カメレオン制御ポート設定(CNT1)
        カメレオン制御ポート設定(CNT2)
        カメレオン制御ポート設定(&HF)
        カメレオン入出力ポート設定(&HFF)
    End Sub

    'フラッシュのコマンドサイクル
    Public Sub Three_Command(ByVal BANK_ADDR As Integer, ByVal CMD As Integer)
        ' Three bus writes at fixed offsets from BANK_ADDR; only the third carries CMD.
        One_Command(BANK_ADDR + &HAAAA, &HAA, 15, 7)
        One_Command(BANK_ADDR + &H5554, &H55, 15, 7)
        One_Command(BANK_ADDR + &HAAAA, CMD, 15, 7)
    End Sub

    Public Sub Reset_Command(ByVal BANK_ADDR As Integer)
        ' Every identify, hidden-sector, erase and program routine below ends with this.
        One_Command(BANK_ADDR, &HF0, 15, 7)
    End Sub

    ''' <summary>
    ''' Differs from カセット交換ポート設定 only in the control value, &amp;HF against &amp;HFF; routines open
    ''' with this one and close with that one.
    ''' </summary>
    Public Sub IO基本設定()
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(&HF)
    End Sub

    Public Sub カセット交換ポート設定()
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(&HFF)
    End Sub

    Public Sub カメレオン初期設定()
        If オープンＳＷ = &H1 Then
            IO基本設定()
            カセット交換ポート設定()
        End If
    End Sub

    ''' <summary>
    ''' Block command (&amp;H60 read, &amp;H70 write, &amp;H71 program) of SIZE bytes at ADDR; for a
    ''' write, DATA(0..SIZE-1) follows the 8-byte header.
    ''' </summary>
    Private Function ブロックコマンド(ByVal CMD As Integer, ByVal ADDR As Integer, ByVal SIZE As Integer, ByVal CNT As Integer) As Byte()
        ' SIZE goes in as SIZE Mod 64 in byte 1 and SIZE \ 64 in bytes 2-3, little-endian. SIZE
        ' &H8000 at ADDR &H8000 gives 60 00 00 02 80 00 CNT 00, the header デバッグ_ROM情報読込 builds by
        ' hand. Runs stay at most &H8000, far below the 4 MiB where byte 3 would overflow CByte.
        Dim BUF(7) As Byte
        BUF(0) = CByte(CMD)
        BUF(1) = CByte(SIZE Mod 64)
        BUF(2) = CByte((SIZE \ 64) And &HFF)
        BUF(3) = CByte((SIZE \ 64) >> 8)
        BUF(4) = CByte((ADDR >> 8) And &HFF)
        BUF(5) = CByte(ADDR And &HFF)
        BUF(6) = CByte(CNT)
        BUF(7) = CByte((ADDR >> 16) And &HFF)
        Return BUF
    End Function

    ''' <summary>
    ''' DATA must hold at least SIZE bytes.
    ''' </summary>
    Private Sub ブロック読込(ByVal ADDR As Integer, ByVal SIZE As Integer, ByVal CNT As Integer, ByVal DATA() As Byte)
        カメレオン入出力ポート設定(&HFE)
        カメレオンコマンド書込(ブロックコマンド(&H60, ADDR, SIZE, CNT), 8)
        カメレオンデータ読取(DATA, SIZE)
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(&HF)
    End Sub

    Private Sub ブロック書込(ByVal CMD As Integer, ByVal ADDR As Integer, ByVal DATA() As Byte, ByVal START As Integer, ByVal SIZE As Integer, ByVal CNT As Integer)
        Dim BUF() As Byte = ブロックコマンド(CMD, ADDR, SIZE, CNT)
        ' Grows the 8-byte header to 8 + SIZE, so header and payload go out in one write;
        ' DATA(START) to DATA(START + SIZE - 1) must exist.
        ReDim Preserve BUF(7 + SIZE)
        Array.Copy(DATA, START, BUF, 8, SIZE)
        カメレオン入出力ポート設定(&HFE)
        カメレオンコマンド書込(BUF, BUF.Length)
        カメレオン入出力ポート設定(&HFF)
        カメレオン制御ポート設定(&HF)
    End Sub

    'MODE 0:リニア 1:$10000毎に$8000 2:$10000毎に$2000 3:BS-X $10000毎に$1000
    Private Function 連続長(ByVal MODE As Integer) As Integer
        ' Mode 0 also gets &H8000, but only as a chunk size, because 連続アドレス keeps its addresses
        ' contiguous.
        Select Case MODE
            Case 1
                Return &H8000
            Case 2
                Return &H2000
            Case 3
                Return &H1000
            Case Else
                Return &H8000
        End Select
    End Function

    Private Function 連続アドレス(ByVal MODE As Integer, ByVal ADDR As Integer, ByVal POS As Integer) As Integer
        If MODE = 0 Then Return ADDR + POS
        ' Run n starts n * &H10000 past ADDR: in mode 1, POS &H18000 is run 3, at ADDR + &H30000.
        Return ADDR + (POS \ 連続長(MODE)) * &H10000
    End Function

    ''' <summary>
    ''' ReadData becomes SIZE bytes read from ADDR along the runs of MODE; with STEP_SIZE above 0
    ''' the progress bar advances by STEP_SIZE every STEP_SIZE bytes.
    ''' </summary>
    Public Sub ROM_SRAM読込(ByVal MODE As Integer, ByVal ADDR As Integer, ByVal SIZE As Integer, ByVal CNT As Integer, ByVal STEP_SIZE As Integer)
        ' SIZE 0 gives an empty array and no reads. POS grows by whole runs, so 連続アドレス always gets
        ' a run start.
        ReadData = New Byte(SIZE - 1) {}
        Dim POS As Integer = 0
        Dim DONE As Integer = 0
        Do While POS < SIZE
            Dim LEN As Integer = Math.Min(連続長(MODE), SIZE - POS)
            Dim BUF(LEN - 1) As Byte
            ブロック読込(連続アドレス(MODE, ADDR, POS), LEN, CNT, BUF)
            Array.Copy(BUF, 0, ReadData, POS, LEN)
            POS += LEN
            ' Loops so one run can cross several STEP_SIZE marks; STEP_SIZE 0 turns progress off.
            Do While STEP_SIZE > 0 AndAlso POS - DONE >= STEP_SIZE
                DONE += STEP_SIZE
                プログレスバー設定2(STEP_SIZE)
            Loop
        Loop
    End Sub

    ''' <summary>
    ''' WriteData(0..SIZE-1) written to ADDR along the same runs as ROM_SRAM読込.
    ''' </summary>
    Public Sub SRAM_WRITE2(ByVal MODE As Integer, ByVal ADDR As Integer, ByVal SIZE As Integer, ByVal CHIP As Integer, ByVal CNT As Integer)
        Dim POS As Integer = 0
        ' Unlike the read, progress always advances by each run's LEN.
        Do While POS < SIZE
            Dim LEN As Integer = Math.Min(連続長(MODE), SIZE - POS)
            ブロック書込(&H70, 連続アドレス(MODE, ADDR, POS), WriteData, POS, LEN, CNT)
            POS += LEN
            プログレスバー設定2(LEN)
        Loop
    End Sub

    ''' <summary>
    ''' Reads the chip's ID at BANK_ADDR into ReadData; False (after a message) when the maker is not
    ''' &amp;HC2, that is, when the cassette is not an SF Memory cassette.
    ''' </summary>
    Public Function デバイス読込(ByVal BANK_ADDR As Integer) As Boolean
        ' Same bus write as リニアモード, sent before identification.
        One_Command(&H2400, 4, 15, 7)
        Three_Command(BANK_ADDR, &H90)
        ReadData = New Byte(255) {}
        ブロック読込(BANK_ADDR, 256, 9, ReadData)
        ' The reset goes out before the check, so it runs on failure too.
        Reset_Command(BANK_ADDR)
        If ReadData(0) = &HC2 Then Return True
        LIST_MSG("カセットを認識できません。[" & Hex(BANK_ADDR) & "]")
        LIST_COLOR(Color.Red)
        LIST_MSG("")
        MsgBox("SFメモリカセットを認識できません。" & vbCrLf & "カセットを確認してください。", MsgBoxStyle.Exclamation, "カセット認識エラー")
        Return False
    End Function

    ''' <summary>
    ''' The slot table is read from BANK_ADDR + &amp;HFF00; callers must decode it before anything
    ''' else replaces ReadData.
    ''' </summary>
    Public Sub 隠しセクター読込(ByVal BANK_ADDR As Integer)
        Three_Command(BANK_ADDR, &H77)
        ReadData = New Byte(255) {}
        ブロック読込(BANK_ADDR + &HFF00, 256, 9, ReadData)
        Reset_Command(BANK_ADDR)
    End Sub

    Public Sub 隠しセクター書込(ByVal DATA() As Byte, ByVal BANK_ADDR As Integer)
        Three_Command(BANK_ADDR, &H77)
        Three_Command(BANK_ADDR, &H99)
        ブロック書込(&H70, BANK_ADDR + &HFF00, DATA, 0, 256, 9)
        Reset_Command(BANK_ADDR)
    End Sub

    ''' <summary>
    ''' Erases the chip at BANK_ADDR and programs DATA into it from its first byte.
    ''' </summary>
    Public Sub SFM書込(ByVal DATA() As Byte, ByVal BANK_ADDR As Integer)
        ' R_NO runs in each of the three messages, so they carry consecutive numbers; DoEvents
        ' lets the list repaint before the long erase.
        LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " " & Hex(BANK_ADDR) & " データ 消去中")
        My.Application.DoEvents()
        Three_Command(BANK_ADDR, &H80)
        Three_Command(BANK_ADDR, &H10)
        LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " " & Hex(BANK_ADDR) & " データ 消去完了")
        LIST_MSG(R_NO(通番号(0)) & "/" & 通番号(1) & " " & Hex(BANK_ADDR) & " データ 書込中")
        My.Application.DoEvents()
        Dim POS As Integer = 0
        ' Programs contiguous &H8000 runs from BANK_ADDR + POS; the caller sets the progress range
        ' first.
        Do While POS < DATA.Length
            Dim LEN As Integer = Math.Min(&H8000, DATA.Length - POS)
            ブロック書込(&H71, BANK_ADDR + POS, DATA, POS, LEN, 9)
            POS += LEN
            プログレスバー設定2(LEN)
        Loop
        Reset_Command(BANK_ADDR)
    End Sub

    Public Sub セクター解除プロテクト(ByVal BANK_ADDR As Integer)
        ' Sets and restores the ports itself, while SFM書込 leaves that to its caller.
        IO基本設定()
        Three_Command(BANK_ADDR, &H60)
        Reset_Command(BANK_ADDR)
        LIST_MSG(Hex(BANK_ADDR) & " セクタープロテクト解除")
        LIST_MSG("")
        カセット交換ポート設定()
    End Sub

    Public Sub リニアモード()
        One_Command(&H2400, 4, 15, 7)
    End Sub

    Public Sub ステータス_2400()
        Dim DATA(0) As Byte
        ' Reads one byte from each of &H2400 to &H2407 with the one-byte command &H40 and logs it
        ' as two hex digits.
        For ADDR As Integer = &H2400 To &H2407
            アドレス設定(ADDR)
            カメレオンコマンド書込(New Byte() {&H40}, 1)
            カメレオンデータ読取(DATA, 1)
            LIST_MSG(Hex(ADDR) & " : " & Hex(DATA(0)).PadLeft(2, "0"c))
        Next
        LIST_MSG("")
        カセット交換ポート設定()
    End Sub

End Module
End Namespace

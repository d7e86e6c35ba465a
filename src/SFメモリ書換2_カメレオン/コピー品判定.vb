' Decides whether an inserted SF-memory cartridge is genuine, and shows the verdict in a form. It
' reads the device at &HC00000, then its hidden sector. From those bytes it derives three flags
' (unwritten, pattern match, fully initialised), a shipping-date sanity flag and a block count for
' each of eight slots. It then loads ROM data from the same address and picks a branch from the
' header title. For a multi-menu cartridge it also loads the directory at &HC60000 and checks each
' entry's rewrite date, time and shop. Every branch adds ListView rows and restores the
' cassette-exchange port setting before returning.
Imports System.Text

Namespace SFメモリ書換2_カメレオン
''' <summary>
''' A form whose whole job runs in its Load handler; it fills the shipping labels and the ListView
''' and keeps no state between loads.
''' </summary>
Public Class コピー品判定
    ''' <summary>
    ''' The order of the reads matters. Every hidden-sector value is taken from ReadData before
    ''' ROM_SRAM読込 runs, and after that ReadData is indexed only at ROM header or directory offsets.
    ''' </summary>
    Private Sub コピー品判定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' One slot for each of the eight hidden-sector records; a slot stays 0 unless its record
        ' gives a count.
        Dim Fブロック数() As Integer
        Dim TitleStr As String

        Dim タイトル() As String
        Dim 書換日付() As String
        Dim 書換年() As String
        Dim 書換月() As String
        Dim 書換日() As String
        Dim 書換時刻() As String
        Dim 書換時() As String
        Dim 書換分() As String
        Dim 書換秒() As String
        Dim 書換店情報() As String
        Dim 書換店() As String
        Dim 書換店番号() As String
        Dim shokishinfou As String

        Dim SF未書込 As Boolean
        Dim SF現状 As Boolean
        Dim 完全初期化 As Boolean

        'IOポートの設定及び初期化
        IO基本設定()

        ' If the device read fails, the port setting is restored and the form closes, so no labels
        ' or rows are filled.
        If Not デバイス読込(&HC00000) Then
            カセット交換ポート設定()
            Close()
            Exit Sub
        End If

        隠しセクター読込(&HC00000)

        ''書き込みの有無確認

        SF未書込 = False
        SF現状 = False
        完全初期化 = False

        ' SF未書込 needs every odd byte from 1 to 15 to equal a fixed value. Bytes 5 to 15 are the
        ' same ones later formatted as the shipping date and time.
        If ReadData(1) = 17 AndAlso ReadData(3) = 34 AndAlso ReadData(5) = 153 Then
            If ReadData(7) = 18 AndAlso ReadData(9) = 49 AndAlso ReadData(11) = 35 Then
                If ReadData(13) = 89 AndAlso ReadData(15) = 89 Then
                    SF未書込 = True
                End If
            End If
        End If

        ' A 16-byte pattern compared byte for byte with ReadData at &HF0 to &HFF.
        Dim zerudashin() As Byte
        ReDim zerudashin(15)
        zerudashin(0) = &H83
        zerudashin(1) = &H52
        zerudashin(2) = &H83
        zerudashin(3) = &H73
        zerudashin(4) = &H81
        zerudashin(5) = &H5B
        zerudashin(6) = &H95
        zerudashin(7) = &H69
        zerudashin(8) = &H82
        zerudashin(9) = &HC5
        zerudashin(10) = &H82
        zerudashin(11) = &HB7
        zerudashin(12) = &H81
        zerudashin(13) = &H49
        zerudashin(14) = &H81
        zerudashin(15) = &H49
        Dim i As Integer
        ' Exit For leaves i below 16 on the first mismatch, so i reaches 16 only when all sixteen
        ' bytes match.
        For i = 0 To 15
            If ReadData(&HF0 + i) <> zerudashin(i) Then
                Exit For
            End If
        Next i
        If i = 16 Then
            SF現状 = True
        End If
        ' 完全初期化 needs both flags. When it is set, every branch below reports a copy rewritten with
        ' the named tools, whatever the other checks say.
        If SF未書込 = True Then
            If SF現状 = True Then
                完全初期化 = True
            End If
        End If

        ' Each byte becomes two hex digits, which the checks below then parse as decimal. For
        ' example, byte &H97 gives "97", read as 97, while &H1A gives "1A", which fails TryParse
        ' and sets the flag.
        Dim 出荷_年 As String = Hex(ReadData(5)).PadLeft(2, "0"c)
        Dim 出荷_月 As String = Hex(ReadData(7)).PadLeft(2, "0"c)
        Dim 出荷_日 As String = Hex(ReadData(9)).PadLeft(2, "0"c)
        Dim 出荷日 As String = 出荷_年 & "/" & 出荷_月 & "/" & 出荷_日
        Dim 出荷_時 As String = Hex(ReadData(11)).PadLeft(2, "0"c)
        Dim 出荷_分 As String = Hex(ReadData(13)).PadLeft(2, "0"c)
        Dim 出荷_秒 As String = Hex(ReadData(15)).PadLeft(2, "0"c)
        Dim 出荷時間 As String = 出荷_時 & ":" & 出荷_分 & ":" & 出荷_秒

        Label_情報1.Text = Hex(ReadData(1)).PadLeft(2, "0"c)
        Label_情報2.Text = Hex(ReadData(3)).PadLeft(2, "0"c)
        Label_出荷日.Text = 出荷日
        Label_出荷時間.Text = 出荷時間

        Dim s As Double
        Dim chk生産日時 As Boolean
        Dim 年int As Integer
        chk生産日時 = False
        ' chk生産日時 goes True if any shipping-date part is non-numeric or out of range. For example,
        ' bytes &H99, &H05, &H10 give 1999-05-10 and leave it False.
        If Double.TryParse(出荷_年, s) AndAlso Double.TryParse(出荷_月, s) AndAlso Double.TryParse(出荷_日, s) Then
            ' Two-digit years above 90 map to the 1900s and all others to the 2000s, so "97"
            ' becomes 1997 and "03" becomes 2003.
            If Convert.ToInt32(出荷_年) > 90 Then
                年int = 1900 + Convert.ToInt32(出荷_年)
            Else
                年int = 2000 + Convert.ToInt32(出荷_年)
            End If
            If Convert.ToInt32(出荷_月) = 0 OrElse Convert.ToInt32(出荷_月) > 12 Then
                chk生産日時 = True
            ElseIf Convert.ToInt32(出荷_日) = 0 OrElse Convert.ToInt32(出荷_日) > 31 Then
                chk生産日時 = True
            ElseIf (年int = 2007 AndAlso Convert.ToInt32(出荷_月) >= 3) OrElse 年int > 2008 Then
                chk生産日時 = True
            ElseIf 年int < 1997 Then
                chk生産日時 = True
            End If
        Else
            chk生産日時 = True
        End If

        ' The time check shares the same flag. Hours up to 24 and minutes and seconds up to 59
        ' pass; non-numeric hex digits fail.
        If Double.TryParse(出荷_時, s) AndAlso Double.TryParse(出荷_分, s) AndAlso Double.TryParse(出荷_秒, s) Then
            If Convert.ToInt32(出荷_時) > 24 Then
                chk生産日時 = True
            ElseIf Convert.ToInt32(出荷_分) > 59 Then
                chk生産日時 = True
            ElseIf Convert.ToInt32(出荷_秒) > 59 Then
                chk生産日時 = True
            End If
        Else
            chk生産日時 = True
        End If

        Dim ich As Integer
        ReDim Fブロック数(7)

        ' Eight records, 8 bytes apart. A record whose byte at 2 + ich*8 is 0 or 255 keeps a count
        ' of 0. Otherwise, element 1 of Hideen_MRS plus one is stored; for example, ich = 3 tests
        ' byte 26 and passes offset 24.
        For ich = 0 To 7
            If ReadData(2 + (ich * 8)) <> 0 Then
                If ReadData(2 + (ich * 8)) <> 255 Then
                    Dim 隠しセクターio(4) As Integer
                    隠しセクターio = Hideen_MRS(ich * 8)
                    Fブロック数(ich) = 隠しセクターio(1) + 1
                End If
            End If
        Next ich
        カセット交換ポート設定()

        '---------------------------------------------------------------------------------------------

        One_Command(&H2400, 5, 15, 7)

        ' Loads 65536 bytes from &HC00000; from here ReadData is read at ROM header offsets.
        ROM_SRAM読込(0, &HC00000, 65536, 9, 0)

        ' The 20-character title at &H7FC0 chooses the branch below, so the case strings must
        ' match it exactly, trailing spaces included.
        TitleStr = SAV_ROM_TITLE(ReadData, &H7FC0, 20)

        ' Eight slots, matching the eight hidden-sector records, so directory entry FBL lines up
        ' with Fブロック数(FBL).
        ReDim タイトル(7)       '書き換えタイトル
        ReDim 書換日付(7)
        ReDim 書換年(7)              '書き換え年
        ReDim 書換月(7)              '書き換え月
        ReDim 書換日(7)              '書き換え日
        ReDim 書換時刻(7)
        ReDim 書換時(7)              '書き換え時
        ReDim 書換分(7)              '書き換え分
        ReDim 書換秒(7)              '書き換え秒
        ReDim 書換店情報(7)
        ReDim 書換店(7)          '書き換えた店名
        ReDim 書換店番号(7)
        shokishinfou = ""

        Select Case TitleStr

            ' Multi-menu case: the directory at &HC60000 holds up to eight entries, each &H2000
            ' bytes apart.
            Case "MENU PROGRAM         "
                ''マルチメニューの場合
                ROM_SRAM読込(0, &HC60000, 65536, 9, 0)

                Dim FBL As Integer
                Dim data3() As Byte
                Dim i4 As Integer

                For FBL = 0 To 7

                    ' The listing stops at the first entry whose first byte is &HFF, so later
                    ' entries are never shown.
                    If ReadData(FBL * &H2000) = &HFF Then
                        Exit For
                    End If

                    ReDim data3(67)
                    For i4 = 0 To 67
                        ' The title is 68 bytes at entry offset &H13, decoded with code page 932;
                        ' a title that trims to empty gets the "(登録なし)" placeholder, which the
                        ' checks below count as a failure.
                        data3(i4) = ReadData(i4 + (FBL * &H2000 + &H13))
                    Next i4
                    タイトル(FBL) = RTrim(Encoding.GetEncoding(932).GetString(data3))
                    If タイトル(FBL) = "" Then
                        タイトル(FBL) = "(登録なし)"
                    End If

                    ' The 10-byte date field at &H1BF is shown as is, and the parts checked below
                    ' are slices of it.
                    ReDim data3(9)
                    For i4 = 0 To 9
                        data3(i4) = ReadData(i4 + (FBL * &H2000 + &H1BF))
                    Next i4
                    書換日付(FBL) = Encoding.GetEncoding(932).GetString(data3)

                    ReDim data3(3)
                    For i4 = 0 To 3
                        data3(i4) = ReadData(i4 + (FBL * &H2000 + &H1C5))
                    Next i4
                    書換年(FBL) = Encoding.GetEncoding(932).GetString(data3)

                    ' The month re-reads the first two bytes of the date field at &H1BF. The day
                    ' starts at &H1C2 and the year at &H1C5, so one byte sits between the parts.
                    ReDim data3(1)
                    For i4 = 0 To 1
                        data3(i4) = ReadData(i4 + (FBL * &H2000 + &H1BF))
                    Next i4
                    書換月(FBL) = Encoding.GetEncoding(932).GetString(data3)

                    ReDim data3(1)
                    For i4 = 0 To 1
                        data3(i4) = ReadData(i4 + (FBL * &H2000 + &H1C2))
                    Next i4
                    書換日(FBL) = Encoding.GetEncoding(932).GetString(data3)

                    ' The 8-byte time field starts at &H1C9. Hour, minute and second are read at
                    ' &H1C9, &H1CC and &H1CF, three bytes apart.
                    ReDim data3(7)
                    For i4 = 0 To 7
                        data3(i4) = ReadData(i4 + (FBL * &H2000 + &H1C9))
                    Next i4
                    書換時刻(FBL) = Encoding.GetEncoding(932).GetString(data3)

                    ReDim data3(1)
                    For i4 = 0 To 1
                        data3(i4) = ReadData(i4 + (FBL * &H2000 + &H1C9))
                    Next i4
                    書換時(FBL) = Encoding.GetEncoding(932).GetString(data3)

                    ReDim data3(1)
                    For i4 = 0 To 1
                        data3(i4) = ReadData(i4 + (FBL * &H2000 + &H1CC))
                    Next i4
                    書換分(FBL) = Encoding.GetEncoding(932).GetString(data3)

                    ReDim data3(1)
                    For i4 = 0 To 1
                        data3(i4) = ReadData(i4 + (FBL * &H2000 + &H1CF))
                    Next i4
                    書換秒(FBL) = Encoding.GetEncoding(932).GetString(data3)

                    ' The 8-byte shop field at &H1D1 holds a 3-character shop code, then a
                    ' 5-character number from &H1D4.
                    ReDim data3(7)
                    For i4 = 0 To 7
                        data3(i4) = ReadData(i4 + (FBL * &H2000 + &H1D1))
                    Next i4
                    書換店情報(FBL) = Encoding.GetEncoding(932).GetString(data3)

                    ReDim data3(2)
                    For i4 = 0 To 2
                        data3(i4) = ReadData(i4 + (FBL * &H2000 + &H1D1))
                    Next i4
                    書換店(FBL) = Encoding.GetEncoding(932).GetString(data3)

                    ReDim data3(4)
                    For i4 = 0 To 4
                        data3(i4) = ReadData(i4 + (FBL * &H2000 + &H1D4))
                    Next i4
                    書換店番号(FBL) = Encoding.GetEncoding(932).GetString(data3)

                    ' A fully initialised cartridge skips the per-entry checks and gets the same
                    ' verdict for every entry.
                    If 完全初期化 = True Then
                        shokishinfou = "コピー品です。SFメモリ書換(パソファミ)/SFメモリ書換2で書き換え"
                    Else
                        ' chk言語3 keeps one failure text per category: title, date, time and shop.
                        ' Chk書換時間 turns True on any failure, not only a time failure.
                        Dim chk言語3(0 To 3) As String
                        Dim Chk書換時間 As Boolean
                        chk言語3(0) = ""
                        chk言語3(1) = ""
                        chk言語3(2) = ""
                        chk言語3(3) = ""
                        Chk書換時間 = False
                        If タイトル(FBL) = "(登録なし)" Then
                            chk言語3(0) = "タイトル：X "
                            Chk書換時間 = True
                        End If
                        ' The rewrite year is a four-character string compared directly, with no
                        ' century mapping. For example, "2007" with month "03" is flagged, and so
                        ' is "1996".
                        If Double.TryParse(書換年(FBL), s) AndAlso Double.TryParse(書換月(FBL), s) AndAlso Double.TryParse(書換日(FBL), s) Then
                            If Convert.ToInt32(書換月(FBL)) = 0 OrElse Convert.ToInt32(書換月(FBL)) > 12 Then
                                chk言語3(1) = "書換日：X "
                                Chk書換時間 = True
                            ElseIf Convert.ToInt32(書換日(FBL)) = 0 OrElse Convert.ToInt32(書換日(FBL)) > 31 Then
                                chk言語3(1) = "書換日：X "
                                Chk書換時間 = True
                            ElseIf (Convert.ToInt32(書換年(FBL)) = 2007 AndAlso Convert.ToInt32(書換月(FBL)) >= 3) OrElse Convert.ToInt32(書換年(FBL)) > 2008 Then
                                chk言語3(1) = "書換日：X "
                                Chk書換時間 = True
                            ElseIf Convert.ToInt32(書換年(FBL)) < 1997 Then
                                chk言語3(1) = "書換日：X "
                                Chk書換時間 = True
                            End If
                        Else
                            chk言語3(1) = "書換日：X "
                            Chk書換時間 = True
                        End If

                        If Double.TryParse(書換時(FBL), s) AndAlso Double.TryParse(書換分(FBL), s) AndAlso Double.TryParse(書換秒(FBL), s) Then
                            If Convert.ToInt32(書換時(FBL)) > 24 Then
                                chk言語3(2) = "書換時間：X "
                                Chk書換時間 = True
                            ElseIf Convert.ToInt32(書換分(FBL)) > 59 Then
                                chk言語3(2) = "書換時間：X "
                                Chk書換時間 = True
                            ElseIf Convert.ToInt32(書換秒(FBL)) > 59 Then
                                chk言語3(2) = "書換時間：X "
                                Chk書換時間 = True
                            End If
                        Else
                            chk言語3(2) = "書換時間：X "
                            Chk書換時間 = True
                        End If
                        ' The shop code must equal one of two literal strings, so a different case
                        ' or padding fails.
                        If 書換店(FBL) <> "LAW" AndAlso 書換店(FBL) <> "NIN" Then
                            chk言語3(3) = "書換店：X "
                            Chk書換時間 = True
                        End If
                        ' A non-numeric shop number also fails; both shop checks write the same
                        ' text into slot 3.
                        If Double.TryParse(書換店番号(FBL), s) = False Then
                            chk言語3(3) = "書換店：X "
                            Chk書換時間 = True
                        End If
                        ' The verdict joins every failed category text and appends the
                        ' production-date failure if set. For example, a missing title plus a bad
                        ' shipping date gives "コピー品です。タイトル：X カセット生産日時：X". Only when nothing failed
                        ' is the entry genuine.
                        If Chk書換時間 = True Then
                            If chk生産日時 = True Then
                                shokishinfou = "コピー品です。" & chk言語3(0) & chk言語3(1) & chk言語3(2) & chk言語3(3) & "カセット生産日時：X"
                            Else
                                shokishinfou = "コピー品です。" & chk言語3(0) & chk言語3(1) & chk言語3(2) & chk言語3(3)
                            End If
                        Else
                            If chk生産日時 = True Then
                                shokishinfou = "コピー品です。カセット生産日時：X"
                            Else
                                shokishinfou = "正規品です。"
                            End If
                        End If
                    End If
                    ' Row columns: entry index, title, block count for the same slot, date, time,
                    ' shop field and verdict.
                    Dim c As String() = {CStr(FBL), タイトル(FBL), CStr(Fブロック数(FBL)), 書換日付(FBL), 書換時刻(FBL), 書換店情報(FBL), shokishinfou}
                    ListView_コピー品判定.Items.Add(New ListViewItem(c))
                Next FBL
            ' Add-on base cassette: every outcome is a copy verdict, and only the reason text
            ' varies.
            Case "ADD-ON BASE CASSETE  "
                Dim タイトルは As String
                タイトルは = TitleStr
                If 完全初期化 = True Then
                    shokishinfou = "コピー品です。SFメモリ書換(パソファミ)/SFメモリ書換2で書き換え"
                Else
                    If chk生産日時 = True Then
                        shokishinfou = "コピー品です。カセット生産日時：X マルチメニュー：X"
                    Else
                        shokishinfou = "コピー品です。マルチメニュー：X"
                    End If
                End If
                Label_出荷日.Text = 出荷日
                Dim c As String() = {"0", タイトルは, CStr(Fブロック数(0)), "-", "-", "-", shokishinfou}
                ListView_コピー品判定.Items.Add(New ListViewItem(c))
            ' These five titles are handled like the add-on base and never reported as genuine.
            Case "WWF SUPER WRESTLEMANI", "SUPER FORMATION SOCCE", "SP MOMOTAROU DENTETSU", "YUYU NO QUIZ DE GO!GO", "KENTOUOU WORLDCHAMPIO"
                Dim タイトルは As String
                タイトルは = TitleStr
                If 完全初期化 = True Then
                    shokishinfou = "コピー品です。SFメモリ書換(パソファミ)/SFメモリ書換2で書き換え"
                Else
                    If chk生産日時 = True Then
                        shokishinfou = "コピー品です。カセット生産日時：X マルチメニュー：X"
                    Else
                        shokishinfou = "コピー品です。マルチメニュー：X"
                    End If

                End If
                Label_出荷日.Text = 出荷日
                Dim c As String() = {"0", タイトルは, CStr(Fブロック数(0)), "-", "-", "-", shokishinfou}
                ListView_コピー品判定.Items.Add(New ListViewItem(c))
            Case Else
                ' Header probe at the &H7FC0 base: byte &H7FD5 must be one of four values and
                ' &H7FD7 must lie from 7 to 13. The first probe that matches adds the single row
                ' and returns.
                If ReadData(&H7FD5) = &H20 OrElse ReadData(&H7FD5) = &H23 OrElse ReadData(&H7FD5) = &H30 OrElse ReadData(&H7FD5) = &H32 Then
                    If ReadData(&H7FD7) > 6 AndAlso ReadData(&H7FD7) < &HE Then
                        Dim タイトルは As String
                        タイトルは = TitleStr
                        If 完全初期化 = True Then
                            shokishinfou = "コピー品です。SFメモリ書換(パソファミ)/SFメモリ書換2で書き換え"
                        Else
                            If chk生産日時 = True Then
                                ' A block count of 6 or less in slot 0 adds the multi-menu
                                ' failure. With 7 or more and a valid shipping date, the cartridge
                                ' is genuine.
                                If Fブロック数(0) <= 6 Then
                                    shokishinfou = "コピー品です。カセット生産日時：X マルチメニュー：X"
                                Else
                                    shokishinfou = "コピー品です。カセット生産日時：X"
                                End If
                            Else
                                If Fブロック数(0) <= 6 Then
                                    shokishinfou = "コピー品です。マルチメニュー：X"
                                Else
                                    shokishinfou = "正規品です。"
                                End If

                            End If

                        End If
                        Label_出荷日.Text = 出荷日
                        Dim c As String() = {"0", タイトルは, CStr(Fブロック数(0)), "-", "-", "-", shokishinfou}
                        ListView_コピー品判定.Items.Add(New ListViewItem(c))
                        カセット交換ポート設定()
                        ' Each early exit restores the port setting first, just as the path after
                        ' End Select does.
                        Exit Sub
                    End If
                End If
                ' The same probe at the &HFFC0 base, with three accepted values at &HFFD5 and the
                ' title read from &HFFC0.
                If ReadData(&HFFD5) = &H21 OrElse ReadData(&HFFD5) = &H31 OrElse ReadData(&HFFD5) = &H3A Then
                    If ReadData(&HFFD7) > 6 AndAlso ReadData(&HFFD7) < &HE Then
                        Dim タイトルは As String
                        タイトルは = SAV_ROM_TITLE(ReadData, &HFFC0, 20)
                        If 完全初期化 = True Then
                            shokishinfou = "コピー品です。SFメモリ書換(パソファミ)/SFメモリ書換2で書き換え"
                        Else
                            If chk生産日時 = True Then
                                If Fブロック数(0) <= 6 Then
                                    shokishinfou = "コピー品です。カセット生産日時：X マルチメニュー：X"
                                Else
                                    shokishinfou = "コピー品です。カセット生産日時：X"
                                End If
                            Else
                                If Fブロック数(0) <= 6 Then
                                    shokishinfou = "コピー品です。マルチメニュー：X"
                                Else
                                    shokishinfou = "正規品です。"
                                End If

                            End If

                        End If
                        Label_出荷日.Text = 出荷日
                        Dim c As String() = {"0", タイトルは, CStr(Fブロック数(0)), "-", "-", "-", shokishinfou}
                        ListView_コピー品判定.Items.Add(New ListViewItem(c))
                        カセット交換ポート設定()
                        Exit Sub
                    End If

                End If

                ' Second kind of probe, at the &H7FC0 base: bytes &H7FD8 and &H7FDA must each take
                ' one of the listed values. A match is always reported as a copy, labelled BS-ROM
                ' unless fully initialised.
                If ReadData(&H7FD8) = &H20 OrElse ReadData(&H7FD8) = &H30 Then
                    If ReadData(&H7FDA) = 0 OrElse ReadData(&H7FDA) = &H33 OrElse ReadData(&H7FDA) = &HFF Then
                        Dim タイトルは As String
                        タイトルは = SAV_ROM_TITLE(ReadData, &H7FC0, 15)

                        If 完全初期化 = True Then
                            shokishinfou = "コピー品です。SFメモリ書換(パソファミ)/SFメモリ書換2で書き換え"
                        Else
                            shokishinfou = "コピー品(BS-ROM)です。"
                        End If
                        Label_出荷日.Text = 出荷日
                        Dim c As String() = {"0", タイトルは, CStr(Fブロック数(0)), "-", "-", "-", shokishinfou}
                        ListView_コピー品判定.Items.Add(New ListViewItem(c))
                        カセット交換ポート設定()
                        Exit Sub
                    End If
                End If
                ' The same BS-ROM probe at the &HFFC0 base.
                If ReadData(&HFFD8) = &H21 OrElse ReadData(&HFFD8) = &H31 Then
                    If ReadData(&HFFDA) = 0 OrElse ReadData(&HFFDA) = &H33 OrElse ReadData(&HFFDA) = &HFF Then
                        Dim タイトルは As String
                        タイトルは = SAV_ROM_TITLE(ReadData, &HFFC0, 15)

                        If 完全初期化 = True Then
                            shokishinfou = "コピー品です。SFメモリ書換(パソファミ)/SFメモリ書換2で書き換え"
                        Else
                            shokishinfou = "コピー品(BS-ROM)です。"
                        End If
                        Label_出荷日.Text = 出荷日
                        Dim c As String() = {"0", タイトルは, CStr(Fブロック数(0)), "-", "-", "-", shokishinfou}
                        ListView_コピー品判定.Items.Add(New ListViewItem(c))
                        カセット交換ポート設定()
                        Exit Sub
                    End If
                End If
                ' No header probe matched, so the title is shown as "不明". The verdict uses the
                ' same block-count and shipping-date rules as the first probes.
                If 完全初期化 = True Then
                    shokishinfou = "コピー品です。SFメモリ書換(パソファミ)/SFメモリ書換2で書き換え"
                Else
                    If chk生産日時 = True Then
                        If Fブロック数(0) <= 6 Then
                            shokishinfou = "コピー品です。カセット生産日時：X マルチメニュー：X"
                        Else
                            shokishinfou = "コピー品です。カセット生産日時：X"
                        End If
                    Else
                        If Fブロック数(0) <= 6 Then
                            shokishinfou = "コピー品です。マルチメニュー：X"
                        Else
                            shokishinfou = "正規品です。"
                        End If

                    End If

                End If
                Label_出荷日.Text = 出荷日
                Dim c不明 As String() = {"0", "不明", CStr(Fブロック数(0)), "-", "-", "-", shokishinfou}
                ListView_コピー品判定.Items.Add(New ListViewItem(c不明))
                カセット交換ポート設定()
                Exit Sub

        End Select
        カセット交換ポート設定()
        '--------------------------------------------------------------
    End Sub

End Class
End Namespace

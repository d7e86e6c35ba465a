''' <summary>
''' Drives the main form's option commands against the cassette file, checking what each one leaves
''' on disk, in the cassette and in the log. Most tests first fill the cassette with WriteThree, or
''' swap in a cassette of another kind with OtherKind. Result windows are read through callbacks
''' passed to Answer, which capture a list's rows and close the form. Backup and restore share the
''' Backup helper, which answers the confirmation and the save dialog in that order. Sjis encodes
''' header and entry text in code page 932 for bytes poked straight into the cassette file.
''' </summary>
Public Class OptionTests

    Private Shared Function Sjis(value As String) As Byte()
        Return Text.Encoding.GetEncoding(932).GetBytes(value)
    End Function

    Private Shared Function Backup() As String
        Dim path = IO.Path.Combine(Folder, "backup.sfb")
        Answer(AddressOf Main.バックアップToolStripMenuItem1.PerformClick, Yes, FileName(path))
        Return path
    End Function

    <Fact>
    Public Sub A_backup_holds_the_whole_cassette()
        Run(Sub()
                WriteThree()
                Dim sfb = IO.File.ReadAllBytes(Backup())
                Assert.Contains("バックアップ : 保存完了", Log())
                ' 4227600 is &H408210 bytes. The first 4 MiB are bus C00000-FFFFFF, the 512 hidden
                ' bytes sit at &H408000, and the SFMBU mark sits at &H408200.
                Assert.Equal(4227600, sfb.Length)
                Assert.Equal(CassetteBytes(&HC00000, &H400000), sfb.Take(&H400000))
                Assert.Equal(CassetteBytes(&H1000000, &H200), sfb.Skip(&H408000).Take(&H200))
                Assert.Equal("SFMBU", Text.Encoding.ASCII.GetString(sfb, &H408200, 5))
            End Sub)
    End Sub

    <Fact>
    Public Sub A_backup_is_restored_onto_another_cassette()
        Run(Sub()
                WriteThree()
                Dim path = Backup()
                ' Starting at C00000, &H400200 bytes cover the bus and run on into the hidden
                ' sectors at &H1000000, so the restore is checked on both.
                Dim before = CassetteBytes(&HC00000, &H400200)
                ' Deleting the file and reconnecting gives a blank cassette, which the next assert
                ' confirms reads as all FF.
                IO.File.Delete(Cassette)
                Main.PIC32切断ToolStripMenuItem.PerformClick()
                Main.PIC32接続ToolStripMenuItem.PerformClick()
                Assert.All(CassetteBytes(&HC00000, &H400000), Sub(b) Assert.Equal(&HFF, b))

                Answer(AddressOf Main.復元ToolStripMenuItem.PerformClick, Yes, FileName(path))
                Assert.Contains("判定：正常に復元されました(全てのCRC32が一致)", Log())
                Assert.Equal(before, CassetteBytes(&HC00000, &H400200))
            End Sub)
    End Sub

    <Fact>
    Public Sub A_file_that_is_no_backup_is_refused()
        Run(Sub()
                Connect()
                ' Three files are refused in turn. The 100-byte file gives ERR:1, the right length
                ' without the mark gives ERR:2, and the mark on otherwise zero bytes gives ERR:3.
                Dim noId(4227599) As Byte
                Dim badCrc(4227599) As Byte
                Text.Encoding.ASCII.GetBytes("SFMBU").CopyTo(badCrc, &H408200)
                Dim files = {("ERR:1", New Byte(99) {}), ("ERR:2", noId), ("ERR:3", badCrc)}
                For Each f In files
                    Main.ListView1.Items.Clear()
                    ' Colons are dropped from the file name because Windows does not allow them.
                    ' The log is cleared first so that each Contains sees only this attempt.
                    Answer(AddressOf Main.復元ToolStripMenuItem.PerformClick, Yes, FileName(Save(f.Item1.Replace(":", "") & ".sfb", f.Item2)))
                    Assert.Contains("SFメモリのバックアップファイルではありません。[" & f.Item1 & "]", Log())
                    Assert.True(Main.GroupBox_書き換え.Enabled)
                Next
                ' None of the refused restores wrote to the cassette: its start still reads
                ' erased.
                Assert.All(CassetteBytes(&HC00000, &H1000), Sub(b) Assert.Equal(&HFF, b))
            End Sub)
    End Sub

    <Fact>
    Public Sub A_cassette_taken_out_mid_restore_or_write_gives_the_menus_back()
        Run(Sub()
                Connect()
                Dim path = Backup()
                ' Wraps a reply so that the cassette is swapped for one of another kind just
                ' before that reply runs, while the operation is still waiting on its dialog.
                Dim takeOut As Func(Of Action(Of Form), Action(Of Form)) = Function(reply) Sub(f)
                                                                                            OtherKind()
                                                                                            reply(f)
                                                                                        End Sub
                ' The replies are the confirmation, the file name (where the swap happens) and Yes
                ' to the third message, which must be the recognition error.
                Dim seen = Answer(AddressOf Main.復元ToolStripMenuItem.PerformClick, Yes, takeOut(FileName(path)), Yes)
                Assert.Equal("カセット認識エラー", seen(2).Split(":"c)(0))
                Assert.True(Main.GroupBox_書き換え.Enabled)

                IO.File.Delete(Cassette)
                Main.PIC32切断ToolStripMenuItem.PerformClick()
                Main.PIC32接続ToolStripMenuItem.PerformClick()
                ' Slot 0 needs no MENU PROGRAM, so one game is enough to start a write.
                Drop(0, Save("one.sfc", Game1))
                ' Here the swap comes with the first confirmation, so the second message is the
                ' error, and the write must stop before its closing log line.
                seen = Answer(AddressOf Main.Button_書換.PerformClick, takeOut(Yes), Yes)
                Assert.Equal("カセット認識エラー", seen(1).Split(":"c)(0))
                Assert.True(Main.GroupBox_書き換え.Enabled)
                Assert.DoesNotContain("■SFメモリ 書換終了", Log())
            End Sub)
    End Sub

    <Fact>
    Public Sub The_menu_program_is_dumped_from_a_multi_game_cassette()
        Run(Sub()
                Connect()
                ' Before anything has been written, the dump is refused with a single message.
                Assert.Equal("マルチメニューエラー", Answer(AddressOf Main.メニュー吸い出しToolStripMenuItem.PerformClick, Yes).Single().Split(":"c)(0))
                Main.TabControl1.SelectedIndex = 0
                WriteThree()
                Dim path = IO.Path.Combine(Folder, "menu.smc")
                Answer(AddressOf Main.メニュー吸い出しToolStripMenuItem.PerformClick, FileName(path))
                Assert.Contains("マルチメニュー：吸い出し完了", Log())
                ' The dump is the first &H80000 bytes at C00000, the size of the menu image that
                ' WriteThree wrote.
                Assert.Equal(CassetteBytes(&HC00000, &H80000), IO.File.ReadAllBytes(path))
            End Sub)
    End Sub

    <Fact>
    Public Sub The_copy_check_judges_each_game()
        Run(Sub()
                WriteThree()
                Dim rows As String() = Nothing
                Answer(AddressOf Main.SFメモリコピー品判定ToolStripMenuItem.PerformClick, Sub(f)
                                                                                          rows = RowsOf(CType(f, コピー品判定).ListView_コピー品判定)
                                                                                          f.Close()
                                                                                      End Sub)
                ' Column 1 is the title cut at its first NUL, so the bitmap texts set by
                ' WriteThree appear. Column 2 counts &H80000 blocks: 1 each for the menu and
                ' Game2, and 2 for Game1's &H100000.
                Assert.Equal({"マルチメニュー", "ゲーム１", "GAME 2"}, rows.Select(Function(r) r.Split("|"c)(1).Split(ChrW(0))(0)))
                Assert.Equal({"1", "2", "1"}, rows.Select(Function(r) r.Split("|"c)(2)))
                Assert.All(rows, Sub(r) Assert.EndsWith("|コピー品です。SFメモリ書換(パソファミ)/SFメモリ書換2で書き換え", r))
            End Sub)
    End Sub

    <Fact>
    Public Sub The_copy_check_verdicts_follow_the_dates_and_blocks()
        Run(Sub()
                Connect()
                ' Production date 97/10/12 10:20:30 and two menu entries, one written in 1998 at a
                ' shop, one dated 2009.
                Dim hidden(255) As Byte
                ' The sector starts as FF, so only the bytes set below carry values.
                For i As Integer = 0 To 255 : hidden(i) = &HFF : Next
                hidden(5) = &H97 : hidden(7) = &H10 : hidden(9) = &H12 : hidden(11) = &H10 : hidden(13) = &H20 : hidden(15) = &H30
                hidden(0) = &H4 : hidden(2) = &HAA : hidden(6) = 0
                Poke(&H1000000, hidden)
                ' C07FC0 is the LoROM header offset &H7FC0 inside the first chip, so this title
                ' becomes the cassette's menu header.
                Poke(&HC07FC0, Sjis("MENU PROGRAM         "))
                For n As Integer = 0 To 1
                    Dim entry(&H1FF) As Byte
                    ' Each 512-byte entry holds its title at &H13 and a date-time string at &H1BF,
                    ' and the entries lie &H2000 apart from C60000.
                    Sjis("ゲーム" & n).CopyTo(entry, &H13)
                    Sjis(If(n = 0, "10/12/1998", "03/01/2009") & "10:20:30LAW12345").CopyTo(entry, &H1BF)
                    Poke(&HC60000 + n * &H2000, entry)
                Next
                ' An FF where a third entry would start, at C64000, leaves exactly two rows.
                Poke(&HC64000, {&HFF})
                Dim rows As String() = Nothing
                Dim read As Action(Of Form) = Sub(f)
                                                  rows = RowsOf(CType(f, コピー品判定).ListView_コピー品判定)
                                                  f.Close()
                                              End Sub
                Answer(AddressOf Main.SFメモリコピー品判定ToolStripMenuItem.PerformClick, read)
                ' Column 6 holds each entry's verdict in entry order: the first passes, and the
                ' second fails on its write date.
                Assert.Equal({"正規品です。", "コピー品です。書換日：X"}, rows.Select(Function(r) r.Split("|"c)(6)))

                ' One game of 2 blocks, no menu: a genuine cassette holds more than 6.
                Poke(&HC07FC0, Rom("GAME ONE", &H100000).Skip(&H7FC0).Take(&H20).ToArray())
                Answer(AddressOf Main.SFメモリコピー品判定ToolStripMenuItem.PerformClick, read)
                Assert.Equal({"0|GAME ONE|2|-|-|-|コピー品です。マルチメニュー：X"}, rows)
            End Sub)
    End Sub

    <Fact>
    Public Sub The_boot_sector_shows_its_date_and_slot_table()
        Run(Sub()
                WriteThree()
                Dim rows As String() = Nothing
                Dim dateText As String = Nothing
                Answer(AddressOf Main.SFメモリブートセクター情報ToolStripMenuItem.PerformClick, Sub(f)
                                                                                              Dim info = CType(f, ブートセクター情報)
                                                                                              rows = RowsOf(info.ListView_ブートセクター)
                                                                                              dateText = info.Label_出荷日.Text & " " & info.Label_出荷時間.Text
                                                                                              f.Close()
                                                                                          End Sub)
                ' Shows the date stored by WriteThree's write, built from the date label and the
                ' time label.
                Assert.Equal("99/12/31 23:59:59", dateText)
                Assert.Equal({"0|1|0|0|0|LoROM", "1|2|1|1|0|LoROM", "2|1|3|4|1|HiROM"}, rows)
                ' The other version's window puts each value under the same column.
                Using other As New SFメモリ書換2.ブートセクター情報()
                    other.Show()
                    ' The second window is compared with the rows captured before the first one
                    ' closed, and Using disposes it afterwards.
                    Assert.Equal(rows, RowsOf(other.ListView_ブートセクター))
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub The_NP_title_list_opens()
        Run(Sub()
                Connect()
                Main.NPタイトルToolStripMenuItem.PerformClick()
                ' The list is read from the default form instance that the menu command opened.
                Dim rows = RowsOf(My.MyProject.Forms.NPリスト.ListView_NPリスト)
                Assert.Equal(5, rows.Length)
                Assert.Equal("1|ファイアーエムブレム トラキア776|任天堂", rows(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub Special_cassettes_save_data_is_written_and_read()
        Run(Sub()
                Connect()
                ' With no parts, the cassette becomes 16 MiB of zeros of another kind.
                OtherKind()
                Dim special = My.MyProject.Forms.特殊カセット読書
                Dim cases = {(Main.ツクール読込書込ToolStripMenuItem, special.RButton3, &H8000),
                             (Main.ST010011018セーブデータ読込書込ToolStripMenuItem, special.RButton23, &H2000),
                             (Main.SPC7110セーブデータ読込書込ToolStripMenuItem, special.RButton31, &H2000)}
                For Each c In cases
                    c.Item1.PerformClick()
                    c.Item2.Checked = True
                    ' Adding size \ 256 (128 or 32) makes each case write different bytes, so a
                    ' read left over from an earlier case would not match.
                    Dim data = Enumerable.Range(0, c.Item3).Select(Function(i) CByte((i * 11 + c.Item3 \ 256) And &HFF)).ToArray()
                    ' Clearing the log for each case lets Contains see only this write's
                    ' completion line.
                    Main.ListView1.Items.Clear()
                    ' File names come from the radio button names, so each case uses its own pair
                    ' of files.
                    Answer(AddressOf special.Button2.PerformClick, FileName(Save(c.Item2.Name & ".srm", data)))
                    Assert.Contains("セーブデータ：書込完了 [CRC32一致]", Log())
                    Dim path = IO.Path.Combine(Folder, c.Item2.Name & "-read.srm")
                    Answer(AddressOf special.Button1.PerformClick, FileName(path))
                    Assert.Equal(data, IO.File.ReadAllBytes(path))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub Sufami_Turbo_sides_are_listed_and_their_save_data_kept()
        Run(Sub()
                Connect()
                Dim sideA(&H3F) As Byte
                Text.Encoding.ASCII.GetBytes("BANDAI SFC-ADX  SIDE A GAME   ").CopyTo(sideA, 0)
                sideA(48) = &HA : sideA(49) = &H1B : sideA(50) = 2 : sideA(51) = 1 : sideA(54) = 8 : sideA(55) = 1
                ' The base cassette header goes at &HFFC0 and side A's 64-byte header at &H208000.
                ' Side B is left blank and is listed as no cassette.
                OtherKind(At(&HFFC0, Text.Encoding.ASCII.GetBytes("ADD-ON BASE CASSETE  ")), At(&H208000, sideA))
                Main.スーファミToolStripMenuItem.PerformClick()
                Dim turbo = My.MyProject.Forms.スーファミターボ読書
                turbo.Button_情報取得.PerformClick()
                ' Side A's row shows bytes 48-50 as 0A1B02 and byte 51 as 1, then the 8M and 16K
                ' sizes. Side B shows placeholders.
                Assert.Equal({"A|SIDE A GAME|0A1B02|1|8M|16K", "B|(カセットなし)|------|-|-M|-K"}, RowsOf(turbo.ListView1))

                ' The save data is 2 KiB (&H800) following the pattern i * 5.
                Dim data = Enumerable.Range(0, &H800).Select(Function(i) CByte(i * 5 And &HFF)).ToArray()
                Answer(AddressOf turbo.Button_書込.PerformClick, Yes, FileName(Save("a.srm", data)))
                Assert.Contains("セーブデータ：書込完了 [CRC32一致]", Log())
                Dim path = IO.Path.Combine(Folder, "a-read.srm")
                Answer(AddressOf turbo.Button_読込.PerformClick, FileName(path))
                Assert.Equal(data, IO.File.ReadAllBytes(path))
            End Sub)
    End Sub

    <Fact>
    Public Sub The_log_is_cleared()
        Run(Sub()
                Connect()
                ' Connect itself writes log lines, so the list is not empty before clearing.
                Assert.NotEqual(0, Main.ListView1.Items.Count)
                Main.ログクリアToolStripMenuItem1.PerformClick()
                Assert.Equal(0, Main.ListView1.Items.Count)
            End Sub)
    End Sub

End Class

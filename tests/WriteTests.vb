''' <summary>
''' Drives whole write jobs through the main form inside Run. ROM images are saved to the temp
''' folder and dropped on slot text boxes, then buttons are clicked while Answer replies to their
''' dialogs in order. The checks read the log, the ROM list, the saved files and the bytes of the
''' cassette file.
''' </summary>
Public Class WriteTests

    <Fact>
    Public Sub A_menu_and_two_games_are_written_and_read_back()
        Run(Sub()
                WriteThree()
                Dim lines = Log().Split(ChrW(10))
                ' Progress lines start with a two-digit count out of ten. Their first five
                ' characters, with repeats dropped, must run 01/10 through 10/10 in order, so
                ' "03/10 ..." counts once however often it is logged.
                Assert.Equal(Enumerable.Range(1, 10).Select(Function(n) n.ToString("00") & "/10"), lines.Where(Function(l) l Like "##/10 *").Select(Function(l) l.Substring(0, 5)).Distinct())
                Assert.DoesNotContain("不一致", Log())
                Assert.Contains("判定：正常に書き換えられました(全てのCRC32が一致)", lines)
                Assert.True(Main.GroupBox_書き換え.Enabled)

                Main.TabControl1.SelectedIndex = 1
                Main.Button_ROM情報取得.PerformClick()
                ' RowsOf joins each row's cells with |. Row 2 is the HiROM game that the next
                ' steps read back.
                Assert.Equal({"0|マルチメニュー|LoROM|1|0", "1|ゲーム１|LoROM|2|1", "2|GAME 2|HiROM|1|4"}, RowsOf(Main.ListView_SFM_MENU))

                Main.ListView_SFM_MENU.Items(2).Selected = True
                Dim path = IO.Path.Combine(Folder, "back.smc")
                Answer(AddressOf Main.Button_ROM吸出.PerformClick, FileName(path))
                Assert.Contains("ROM : サムOK", Log())
                Assert.Equal(Game2, IO.File.ReadAllBytes(path))
            End Sub)
    End Sub

    <Fact>
    Public Sub A_headered_game_alone_is_written_without_its_copier_header()
        Run(Sub()
                ' A BS-style header (no map byte at &H7FD5, &H20 at &H7FD8) that 読込 rebuilds.
                Dim game = Rom("BS GAME", &H80000)
                game(&H7FD5) = 0 : game(&H7FD7) = 0 : game(&H7FD8) = &H20 : game(&H7FDA) = 0 : game(&H7FD0) = &HF
                ' The 512 leading zero bytes are the copier header. The written image must equal
                ' the unheadered game everywhere except &H7FC0 to &H7FDF, where the rebuilt title
                ' sits.
                Dim headered = New Byte(511) {}.Concat(game).ToArray()
                Connect()
                Drop(0, Save("bs.smc", headered))
                Assert.Equal("BS GAME        [HACK]", Main.Label_TITLE0.Text)
                Answer(AddressOf Main.Button_書換.PerformClick, Yes)
                Assert.Contains("判定：正常に書き換えられました(全てのCRC32が一致)", Log())

                Dim written = CassetteBytes(&HC00000, &H80000)
                Assert.Equal("BS GAME        [HACK]", Text.Encoding.ASCII.GetString(written, &H7FC0, 21))
                Assert.Equal(game.Take(&H7FC0), written.Take(&H7FC0))
                Assert.Equal(game.Skip(&H7FE0), written.Skip(&H7FE0))
            End Sub)
    End Sub

    <Fact>
    Public Sub Menu_and_sector_save_writes_nothing_to_the_cassette()
        Run(Sub()
                Connect()
                Drop(0, Save("menu.sfc", Menu()))
                Drop(1, Save("one.sfc", Game1))
                Dim menuPath = IO.Path.Combine(Folder, "menu.smc")
                Dim sectorPath = IO.Path.Combine(Folder, "sector.bin")
                ' Three dialogs appear in order: Yes answers the first, and the next two are file
                ' dialogs that name the menu image and then the sector file.
                Answer(Sub() Raise(Main.デバッグ_メニューセクター保存, "OnClick", EventArgs.Empty), Yes, FileName(menuPath), FileName(sectorPath))

                Dim saved = IO.File.ReadAllBytes(menuPath)
                Assert.Equal(&H80000, saved.Length)
                Assert.Equal(1, saved(&H62000))
                Assert.Equal(1, saved(&H62001))
                Dim sector = IO.File.ReadAllBytes(sectorPath)
                ' Only the sector's odd offsets 1, 3 ... 15 are compared.
                Assert.Equal({&H11, &H22, &H99, &H12, &H31, &H23, &H59, &H59}, Enumerable.Range(0, 8).Select(Function(i) CInt(sector(1 + i * 2))))
                Assert.Equal("コピー品です！！", Text.Encoding.GetEncoding(932).GetString(sector, &HF0, 16))
                ' Every byte still being &HFF shows that the save left the cassette untouched.
                Assert.All(CassetteBytes(&HC00000, &H80000), Sub(b) Assert.Equal(&HFF, b))
            End Sub)
    End Sub

    <Fact>
    Public Sub Write_settings_are_kept_and_used_by_the_write()
        Run(Sub()
                ' The Finally resets and saves the settings, because Save below persists them
                ' beyond this test.
                Try
                    Connect()
                    Raise(Main.デバッグ_書込設定, "OnClick", EventArgs.Empty)
                    Dim settings = My.MyProject.Forms.書込設定
                    settings.TextBox_HS_05.Text = "97"
                    settings.TextBox_0.Text = "9"
                    settings.TextBox_HS_M.Text = "TEST"
                    settings.Close()
                    My.MySettings.Default.Save()
                    My.MySettings.Default.Reload()
                    Assert.Equal("97", My.MySettings.Default.h_s_p_05)

                    Drop(0, Save("menu.sfc", Menu()))
                    Drop(1, Save("one.sfc", Game1))
                    Answer(AddressOf Main.Button_書換.PerformClick, Yes)
                    Dim hidden = CassetteBytes(&H1000000, 256)
                    ' The text "97" typed into the settings form comes back as the byte &H97, and
                    ' TEST at &HF0 ends with a zero byte.
                    Assert.Equal(&H97, hidden(5))
                    Assert.Equal("TEST", Text.Encoding.ASCII.GetString(hidden, &HF0, 4))
                    Assert.Equal(0, hidden(&HF4))
                    Assert.Equal("LAW92345", Text.Encoding.ASCII.GetString(CassetteBytes(&HC621D1, 8)))
                Finally
                    My.MySettings.Default.Reset()
                    My.MySettings.Default.Save()
                End Try
            End Sub)
    End Sub

End Class

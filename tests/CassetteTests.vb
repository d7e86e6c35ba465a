''' <summary>
''' Drives the main form through its buttons, tabs and list against the ChameleonUsb module: each
''' test writes games to the cassette, then reads ROM information, dumps ROMs or reads and writes
''' save data. Results are checked in the menu list rows, the log, saved files and raw cassette
''' bytes. Each test body runs inside Run. Dialog-raising clicks go through Answer with a reply, and
''' its returned prompts are checked where needed. The last test reads the stub's private Control
''' field by reflection to see the ports set back to &amp;HFF, the value DLL_USB_INIT also sets.
''' </summary>
Public Class CassetteTests

    <Fact>
    Public Sub ROM_information_lists_a_single_game_and_unknown_cassettes()
        Run(Sub()
                Connect()
                Main.TabControl1.SelectedIndex = 1
                Main.Button_ROM情報取得.PerformClick()
                ' With nothing written yet, the list holds one 不明 row and the dump group stays
                ' disabled.
                Assert.Equal({"0|不明|----|-|-"}, RowsOf(Main.ListView_SFM_MENU))
                Assert.Contains("ROM情報 不明", Log())
                Assert.False(Main.GroupBox_ROM吸い出し.Enabled)

                Main.TabControl1.SelectedIndex = 0
                Drop(0, Save("one.sfc", Game1))
                Answer(AddressOf Main.Button_書換.PerformClick, Yes)
                Main.TabControl1.SelectedIndex = 1
                Main.Button_ROM情報取得.PerformClick()
                Assert.Equal({"0|GAME ONE|LoROM|2|1"}, RowsOf(Main.ListView_SFM_MENU))
                Assert.True(Main.GroupBox_ROM吸い出し.Enabled)
                ' A successful read disables this button until the cassette-change button at the
                ' next step clears the list and enables it again.
                Assert.False(Main.Button_ROM情報取得.Enabled)

                Main.Button_カセット交換.PerformClick()
                Assert.Empty(RowsOf(Main.ListView_SFM_MENU))
                Assert.True(Main.Button_ROM情報取得.Enabled)
                Assert.Contains("カセットを交換してください。", Log())
            End Sub)
    End Sub

    <Fact>
    Public Sub The_dump_judges_the_checksum_by_the_game_size()
        Run(Sub()
                ' 1.5 MiB (3 F blocks): the header sum counts the last 512 KiB twice.
                Dim mirrored = Rom("MIRRORED", &H180000, seed:=7)
                ' The complement and sum fields are set to FF FF 00 00 before summing because any
                ' complement/sum pair adds the same 0x1FE to the byte total, so the sum stays
                ' right once the real fields are written.
                mirrored(&H7FDC) = &HFF : mirrored(&H7FDD) = &HFF : mirrored(&H7FDE) = 0 : mirrored(&H7FDF) = 0
                ' 1.5 MiB is &H180000 bytes; the bytes from &H100000 (the last 512 KiB) are added
                ' a second time, and the total is cut to 16 bits.
                Dim sum = (mirrored.Sum(Function(b) CInt(b)) + mirrored.Skip(&H100000).Sum(Function(b) CInt(b))) And &HFFFF
                mirrored(&H7FDC) = CByte((sum Xor &HFFFF) And &HFF) : mirrored(&H7FDD) = CByte((sum Xor &HFFFF) >> 8)
                mirrored(&H7FDE) = CByte(sum And &HFF) : mirrored(&H7FDF) = CByte(sum >> 8)
                Dim broken = Rom("BROKEN", &H80000)
                ' Flipping one bit makes the stored header sum wrong for this game.
                broken(&H100) = CByte(broken(&H100) Xor 1)
                Connect()
                Drop(0, Save("menu.sfc", Menu()))
                Drop(1, Save("mirrored.sfc", mirrored))
                Drop(2, Save("broken.sfc", broken))
                Answer(AddressOf Main.Button_書換.PerformClick, Yes)
                Main.TabControl1.SelectedIndex = 1
                Main.Button_ROM情報取得.PerformClick()

                Main.ListView_SFM_MENU.Items(1).Selected = True
                Dim path = IO.Path.Combine(Folder, "mirrored.smc")
                Answer(AddressOf Main.Button_ROM吸出.PerformClick, FileName(path))
                Assert.Contains(Log().Split(ChrW(10)), Function(l) l.StartsWith("ROM : サムOK") AndAlso l.EndsWith("(計算リサイズ)"))
                Assert.Equal(mirrored, IO.File.ReadAllBytes(path))

                Main.ListView_SFM_MENU.Items(2).Selected = True
                Dim seen = Answer(AddressOf Main.Button_ROM吸出.PerformClick, No)
                Assert.Equal("サム不一致", seen.Single().Split(":"c)(0))
                ' Answering No to the mismatch prompt leaves no dump file behind.
                Assert.False(IO.File.Exists(IO.Path.Combine(Folder, "BROKEN.smc")))

                ' The menu's own sum never fits once its entries are written; it is saved all the same.
                Main.ListView_SFM_MENU.Items(0).Selected = True
                Answer(AddressOf Main.Button_ROM吸出.PerformClick, FileName(IO.Path.Combine(Folder, "menu.smc")))
                Assert.Contains("ROM : マルチメニュー(MENU PROGRAM)の場合、サムは一致しません。", Log())
            End Sub)
    End Sub

    <Fact>
    Public Sub Save_data_is_read_twice_and_saved()
        Run(Sub()
                WriteThree()
                ' Game 1's save (LoROM, 1 B block from the first) as the cassette holds it.
                Dim data = Enumerable.Range(0, &H800).Select(Function(i) CByte(i * 13 And &HFF)).ToArray()
                ' In the stub's translation, SRAM offset 0 lands at &H306000, so game 1's 2 KiB
                ' starts there.
                Poke(&H306000, data)
                Main.TabControl1.SelectedIndex = 1
                Main.Button_ROM情報取得.PerformClick()
                Main.ListView_SFM_MENU.Items(0).Selected = True
                ' The first row gives a prompt headed セーブエラー instead of reading save data.
                Assert.Equal("セーブエラー", Answer(AddressOf Main.Button_SRAM読込.PerformClick, Yes).Single().Split(":"c)(0))

                Main.ListView_SFM_MENU.Items(1).Selected = True
                Main.CheckBox_ダンプ.Checked = True
                Dim path = IO.Path.Combine(Folder, "one.srm")
                Answer(AddressOf Main.Button_SRAM読込.PerformClick, FileName(path))
                Assert.Contains("セーブデータ：読込状況 [読込OK 1回目と2回目のCRC32一致]", Log())
                ' Bytes are i*13: 0, 13=0D, 26=1A, 39=27. The text column shows 27, 34, 41, 4E,
                ' 5B, 68, 75 as ', 4, A, N, [, h, u and every other byte as a dot.
                Assert.Contains("000000 : 00 0D 1A 27 34 41 4E 5B 68 75 82 8F 9C A9 B6 C3 : ...'4AN[hu......", Log())
                Assert.Equal(data, IO.File.ReadAllBytes(path))
            End Sub)
    End Sub

    <Fact>
    Public Sub Save_data_is_written_to_the_selected_game()
        Run(Sub()
                WriteThree()
                Main.TabControl1.SelectedIndex = 1
                Main.Button_ROM情報取得.PerformClick()
                Main.ListView_SFM_MENU.Items(2).Selected = True
                Dim data = Enumerable.Range(0, &H2000).Select(Function(i) CByte(i * 7 And &HFF)).ToArray()
                Answer(AddressOf Main.Button_SRAM書込.PerformClick, FileName(Save("two.srm", data)))
                Assert.Contains("セーブデータ：書込状況 [書込OK CRC32一致]", Log())
                ' Game 2's 4 B blocks follow game 1's one (2 KiB) in the 32 KiB SRAM.
                Assert.Equal(data.Take(&H1800), CassetteBytes(&H306800, &H1800))
                Assert.Equal(data.Skip(&H1800), CassetteBytes(&H316000, &H800))
                ' Game 1's block must read all zero, so the write did not spill into it.
                Assert.All(CassetteBytes(&H306000, &H800), Sub(b) Assert.Equal(0, b))
                ' A cancelled file dialog sets the ports back for a cassette change.
                Answer(AddressOf Main.Button_SRAM書込.PerformClick, No)
                Assert.Equal(CByte(&HFF), CByte(GetType(ChameleonUsb).GetField("Control", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)))
            End Sub)
    End Sub

End Class

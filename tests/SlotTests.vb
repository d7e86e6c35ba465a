''' <summary>
''' Checks the main form's ROM slots: files dropped with Drop, the header fields and block totals
''' shown for them, the errors that leave a slot empty, manual header entry, clearing, the wide view
''' and the game list preview. Images come from Roms, so their headers, sizes and SRAM bytes are
''' known. Slot 0 must hold the MENU PROGRAM before later slots take games. ROM and SRAM use is
''' summed over all slots against totals of 8 and 16 blocks, and only the last filled slot can be
''' cleared.
''' </summary>
Public Class SlotTests

    <Fact>
    Public Sub A_dropped_ROM_shows_its_header_and_blocks()
        Run(Sub()
                Connect()
                ' A 512-byte zero block in front of Game1 is accepted, and the fields still come
                ' from Game1's header.
                Drop(0, Save("one.smc", New Byte(511) {}.Concat(Game1).ToArray()))
                Assert.Equal("one.smc", Main.TextBox_index0.Text)
                Assert.Equal("GAME ONE             ", Main.Label_TITLE0.Text)
                Assert.Equal("LoROM", Main.Label_MODE0.Text)
                ' ROM size 2 is &H100000 / &H80000 blocks and SRAM 1 is one 16 Kbit block. The
                ' totals count these against 8 and 16.
                Assert.Equal("2 (8Mbit)", Main.Label_ROMSIZE0.Text)
                Assert.Equal("1 (16Kbit)", Main.Label_SRAMSIZE0.Text)
                Assert.Equal("2/8", Main.Label_ROMTOTAL.Text)
                Assert.Equal("1/16", Main.Label_SRAMTOTAL.Text)
                Assert.True(Main.TextBox_index1.AllowDrop)
            End Sub)
    End Sub

    <Fact>
    Public Sub Refused_ROMs_leave_their_slot_clear()
        Run(Sub()
                Connect()
                Dim interleaved(&HFFFFF) As Byte
                ' This 1 MiB image carries the HiROM map byte &H21 and size byte &HA at the LoROM
                ' header's map and size fields (&H7FC0 + &H15 and + &H17), as Rom lays them out.
                interleaved(&H7FD5) = &H21 : interleaved(&H7FD7) = &HA
                Dim cases = {
                    ({"damaged.sfc", "ファイルエラー"}, New Byte(&H20000 + 99) {}),
                    ({"small.sfc", "サイズエラー"}, Rom("SMALL", &H10000)),
                    ({"large.sfc", "サイズエラー"}, Rom("LARGE", &H400000).Concat(New Byte(4095) {}).ToArray()),
                    ({"sa1.sfc", "特殊チップ エラー"}, Rom("SA1 GAME", &H100000, &H23)),
                    ({"interleaved.sfc", "インターリーブ形式エラー"}, interleaved)}
                For Each c In cases
                    ' Each bad file raises one message, whose title before the colon names the
                    ' error, and slot 0 is left showing dashes. The SA1 case uses map byte &H23.
                    Dim seen = Answer(Sub() Drop(0, Save(c.Item1(0), c.Item2)), Yes)
                    Assert.Equal(c.Item1(1), seen.Single().Split(":"c)(0))
                    Assert.Equal("---------------------", Main.Label_TITLE0.Text)
                Next

                ' Slots 1-7 need the MENU PROGRAM in slot 0.
                Drop(0, Save("one.sfc", Game1))
                ' With a game in slot 0 instead of the menu, slot 1 refuses a game.
                Assert.Equal("MENU PROGRAM エラー", Answer(Sub() Drop(1, Save("two.sfc", Game2)), Yes).Single().Split(":"c)(0))
                Assert.Equal("---------------------", Main.Label_TITLE1.Text)

                ' Over 8 F blocks, then over 16 B blocks, counted over all slots.
                Main.Button_クリア0.PerformClick()
                Drop(0, Save("menu.sfc", Menu()))
                ' The menu's 1 block plus &H400000 / &H80000 = 8 blocks makes 9, which is over the
                ' 8 F blocks.
                Assert.Equal("Fブロックエラー", Answer(Sub() Drop(1, Save("big.sfc", Rom("BIG", &H400000))), Yes).Single().Split(":"c)(0))
                ' SRAM byte 5 is 32 KiB, or 256 Kbit, which fills all 16 blocks of 16 Kbit. So
                ' even the one block asked for in slot 2 is refused.
                Drop(1, Save("save32.sfc", Rom("SAVE BIG", &H80000, sram:=5)))
                Assert.Equal("Bブロックエラー", Answer(Sub() Drop(2, Save("save2.sfc", Rom("SAVE SMALL", &H80000, sram:=1))), Yes).Single().Split(":"c)(0))
                Assert.Equal("16/16", Main.Label_SRAMTOTAL.Text)
                ' Slot 2 stayed empty, so its clear button stays disabled.
                Assert.False(Main.Button_クリア2.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub A_ROM_without_a_header_gets_one_by_hand()
        Run(Sub()
                Connect()
                Dim manual As Action(Of Form) =
                    Sub(f)
                        Dim dialog = CType(f, 手動設定)
                        Assert.Equal("01 Nintendo", dialog.ComboBox_メーカー手動.Items(2))
                        ' OK with no title is refused; a template fills the fields.
                        dialog.Button_OK.PerformClick()
                        dialog.ListView_テンプレート.Items(2).Selected = True
                        dialog.Button_OK.PerformClick()
                    End Sub
                ' The replies are Yes to the first message, then the manual dialog, then Yes to
                ' the title error that its first OK raises, which is why seen(2) holds that error.
                Dim seen = Answer(Sub() Drop(0, Save("nohead.sfc", New Byte(&HFFFFF) {})), Yes, manual, Yes)
                Assert.Equal("ROMタイトル入力エラー", seen(2).Split(":"c)(0))
                Assert.Equal("LOROM GAME     [HACK]", Main.Label_TITLE0.Text)
                Assert.Equal("LoROM", Main.Label_MODE0.Text)
                Assert.Equal("2 (8Mbit)", Main.Label_ROMSIZE0.Text)
                ' Template 2 fills in the title, LoROM, 8 Mbit and an SRAM size of 4 (64 Kbit).
                Assert.Equal("4 (64Kbit)", Main.Label_SRAMSIZE0.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub Slots_clear_from_the_last_and_the_view_widens()
        Run(Sub()
                Connect()
                Drop(0, Save("menu.sfc", Menu()))
                Drop(1, Save("one.sfc", Game1))
                Drop(2, Save("two.sfc", Game2))
                ' Removing slot 2 leaves the menu's 1 block and Game1's 2 blocks, 3/8, and makes
                ' slot 1's button the enabled one.
                Main.Button_クリア2.PerformClick()
                Assert.Equal("---------------------", Main.Label_TITLE2.Text)
                Assert.Equal("3/8", Main.Label_ROMTOTAL.Text)
                Assert.True(Main.Button_クリア1.Enabled)
                ' After clearing everything, the total shows "-" and slot 0 accepts drops again.
                Main.Button_オールクリア.PerformClick()
                Assert.Equal("---------------------", Main.Label_TITLE0.Text)
                Assert.Equal("-/8", Main.Label_ROMTOTAL.Text)
                Assert.True(Main.TextBox_index0.AllowDrop)

                ' The link click is raised through the protected OnLinkClicked with the first
                ' link. One click widens the form to 910, and a second brings it back to 590.
                Raise(Main.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Main.LinkLabel1.Links(0)))
                Assert.Equal(910, Main.Width)
                Assert.Equal("<< 簡略表示", Main.LinkLabel1.Text)
                Raise(Main.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Main.LinkLabel1.Links(0)))
                Assert.Equal(590, Main.Width)
            End Sub)
    End Sub

    <Fact>
    Public Sub The_preview_lists_the_game_list()
        Run(Sub()
                Connect()
                Dim rows As String() = Nothing
                Dim read As Action(Of Form) =
                    Sub(f)
                        rows = RowsOf(CType(f, ゲームリストプレビュー).ListView_プレビュー)
                        f.Close()
                    End Sub
                Answer(AddressOf Main.Button_プレビュー.PerformClick, read)
                ' With no slots filled, the preview has no rows.
                Assert.Empty(rows)

                Drop(0, Save("menu.sfc", Menu()))
                Drop(1, Save("one.sfc", Game1))
                Drop(2, Save("two.sfc", Game2))
                Main.TextBox_bitmap1.Text = "ゲーム１"
                Main.TextBox_bitmap2.Text = "GAME 2"
                Answer(AddressOf Main.Button_プレビュー.PerformClick, read)
                ' Titles come from the bitmap text boxes, and column 2 gives each game's ROM
                ' blocks.
                Assert.Equal({"0|マルチメニュー|1|0", "1|ゲーム１|2|1", "2|GAME 2|1|4"}, rows)
            End Sub)
    End Sub

End Class

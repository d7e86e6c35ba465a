''' <summary>The debug menu stays disabled as the designer has it; its items' Click handlers are raised.</summary>
Public Class DebugTests

    ''' <summary>
    ''' Raises the item's protected OnClick by name rather than calling PerformClick, because the
    ''' debug menu is disabled and WinForms ignores PerformClick on a disabled item.
    ''' </summary>
    Private Shared Sub Click(item As ToolStripMenuItem)
        Raise(item, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Opens the bank dialog through its menu item, types the value and presses the set button. The
    ''' dialog is returned so callers can read the log and then Close it once the mapping is made.
    ''' </summary>
    Private Shared Function Bank(value As String) As SFメモリバンク設定
        Click(Main.デバッグ_INDEXバンク設定)
        Dim dialog = My.MyProject.Forms.SFメモリバンク設定
        dialog.TextBox_SFM_DATA.Text = value
        dialog.Button_設定.PerformClick()
        Return dialog
    End Function

    <Fact>
    Public Sub Device_read_shows_each_chips_maker_device_and_protect()
        Run(Sub()
                Connect()
                Assert.False(Main.デバッグToolStripMenuItem1.Enabled)
                ' Chip 1 is read at C00000 and chip 2 at E00000. On a fresh cassette both report
                ' maker C2, and chip 1 also reports device F3 with sector protect 1.
                Click(Main.デバッグ_デバイス読込_チップ1C00000)
                Click(Main.デバッグ_デバイス読込_チップ2E00000)
                Assert.Contains("C00000エリア" & vbLf & "■メーカー : C2" & vbLf & "■デバイス : F3" & vbLf & "■セクタープロテクト : 1", Log())
                Assert.Contains("E00000エリア" & vbLf & "■メーカー : C2", Log())
            End Sub)
    End Sub

    <Fact>
    Public Sub Boot_sector_read_dumps_it_with_its_CRC()
        Run(Sub()
                Connect()
                Click(Main.デバッグ_ブートセクター読込_チップ2E00000)
                ' Chip 2's boot sector reads as erased FF bytes on a fresh cassette. E0FF00 and
                ' E0FFF0 are the first and last 16-byte rows of its 256-byte dump.
                Assert.Contains("E0FF00 : " & String.Join(" ", Enumerable.Repeat("FF", 16)) & " : ................", Log())
                Assert.Contains("E0FFF0 : ", Log())
                ' The ROM read dialog test expects the same CRC for 100 erased bytes read from
                ' E00000.
                Assert.Contains("CRC : FEA8A821", Log())
            End Sub)
    End Sub

    <Fact>
    Public Sub Boot_sector_write_stores_a_file_in_either_chip()
        Run(Sub()
                Connect()
                ' The sector holds the values 0 to 255, so any byte that lands in the wrong place
                ' fails the compare.
                Dim sector = Enumerable.Range(0, 256).Select(Function(i) CByte(i)).ToArray()
                Answer(Sub() Click(Main.デバッグ_ブートセクター書込_チップ1C00000), FileName(Save("sector.bin", sector)))
                Answer(Sub() Click(Main.デバッグ_ブートセクター書込_チップ2E00000), FileName(Save("sector.bin", sector)))
                ' Splitting on LF and matching whole lines requires exactly one completion line
                ' for each of the two writes.
                Assert.Equal(2, Log().Split(ChrW(10)).Count(Function(l) l = "書込完了 [CRC32一致]"))
                ' Both chips' boot sectors are stored in the hidden area at 16 MiB in the cassette
                ' file, chip 1 first. So the 512 bytes there hold the sector twice.
                Assert.Equal(sector.Concat(sector), CassetteBytes(&H1000000, 512))
                Click(Main.デバッグ_ブートセクター読込_チップ1C00000)
                ' Reading chip 1 back now gives the CRC of the 0-255 sector instead of the erased
                ' value.
                Assert.Contains("CRC : 29058C73", Log())
            End Sub)
    End Sub

    <Fact>
    Public Sub Chip_write_programs_a_file_into_either_chip()
        Run(Sub()
                Connect()
                ' This is a 128 KiB image with a valid header, written through each chip's menu
                ' item and then found at both C00000 and E00000.
                Dim data = Rom("CHIP DATA", &H20000)
                Answer(Sub() Click(Main.デバッグ_チップ書込_チップ1C00000), FileName(Save("chip.bin", data)))
                Answer(Sub() Click(Main.デバッグ_チップ書込_チップ2E00000), FileName(Save("chip.bin", data)))
                Assert.Equal(2, Log().Split(ChrW(10)).Count(Function(l) l = "書込完了 [CRC32一致]"))
                Assert.Equal(data, CassetteBytes(&HC00000, data.Length))
                Assert.Equal(data, CassetteBytes(&HE00000, data.Length))
            End Sub)
    End Sub

    <Fact>
    Public Sub Sector_unprotect_clears_the_chips_protect_status()
        Run(Sub()
                Connect()
                ' Only chip 1 is unprotected. The two device reads then show its protect status at
                ' 0 while chip 2's stays at 1.
                Click(Main.デバッグ_セクタープロテクト解除_チップ1C00000)
                Assert.Contains("C00000 セクタープロテクト解除", Log())
                Click(Main.デバッグ_デバイス読込_チップ1C00000)
                Click(Main.デバッグ_デバイス読込_チップ2E00000)
                Assert.Contains("C00000エリア" & vbLf & "■メーカー : C2" & vbLf & "■デバイス : F3" & vbLf & "■セクタープロテクト : 0", Log())
                Assert.Contains("E00000エリア" & vbLf & "■メーカー : C2" & vbLf & "■デバイス : F3" & vbLf & "■セクタープロテクト : 1", Log())
            End Sub)
    End Sub

    <Fact>
    Public Sub Bank_setting_maps_a_game_and_shows_its_first_bytes()
        Run(Sub()
                WriteThree()
                ' "82" maps Game2 and, in later tests, "81" maps Game1, as the asserted bytes and
                ' header show.
                Bank("82")
                ' Game 2 is HiROM: bank 00, 8000 is its offset &H8000.
                Assert.Contains(String.Join(" ", Game2.Skip(&H8000).Take(16).Select(Function(b) b.ToString("X2"))), Log())
                ' "G" is refused. Answer replies Yes to the single message, whose title before the
                ' colon is 入力エラー.
                Assert.Equal("入力エラー", Answer(Sub() Bank("G"), Yes).Single().Split(":"c)(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub Linear_mode_unmaps_the_game()
        Run(Sub()
                WriteThree()
                ' Game one is mapped first, so linear mode has a mapping to undo.
                Bank("81").Close()
                Click(Main.デバッグ_リニアモード設定)
                Assert.Contains("リニアモード設定", Log())
                Click(Main.デバッグ_IO24002407読込)
                Assert.Contains("2400 : 04", Log())
            End Sub)
    End Sub

    <Fact>
    Public Sub IO_read_logs_2400_to_2407()
        Run(Sub()
                Connect()
                ' The seven bytes fill 2401 to 2407. 2400 is not poked and is expected to read 00.
                Poke(&H2401, New Byte() {1, 2, 3, 4, 5, 6, &HA7})
                Click(Main.デバッグ_IO24002407読込)
                Assert.Contains("2400 : 00" & vbLf & "2401 : 01" & vbLf & "2402 : 02", Log())
                Assert.Contains("2407 : A7", Log())
            End Sub)
    End Sub

    <Fact>
    Public Sub ROM_information_read_shows_the_mapped_games_header()
        Run(Sub()
                WriteThree()
                Bank("81").Close()
                Click(Main.デバッグ_ROM情報読込)
                ' The expected text follows Rom's fields for GAME ONE. Map &H20 shows as SLOW
                ' LoROM, and the SRAM flag gives ROM+BAT+RAM. The size byte 7 + log2(&H100000 /
                ' &H20000) = 10 shows as 1024 Kbyte, and SRAM byte 1 shows as 2 Kbyte.
                Assert.Contains("タイトル  ：GAME ONE             " & vbLf & "CARTタイプ：ROM+BAT+RAM" & vbLf & "ROMタイプ ：低速スキップ (SLOW LoROM)" & vbLf &
                                "ROMサイズ ：1024 Kbyte (8 Mbit)" & vbLf & "SRAMサイズ：2 Kbyte($800)", Log())
            End Sub)
    End Sub

    <Fact>
    Public Sub ROM_read_dialog_dumps_and_shows_the_CRC()
        Run(Sub()
                Connect()
                Click(Main.デバッグ_ROM読込)
                Dim dialog = Application.OpenForms.OfType(Of ROM読込)().Single()
                dialog.TextBox_SFC_R_ADDR.Text = "E00000"
                ' Address and size are read as hex: 100 is 256 bytes, so E000F0 is the last
                ' 16-byte row of the dump.
                dialog.TextBox_SFC_R_SIZE.Text = "100"
                dialog.CheckBox_バイナル表示.Checked = True
                dialog.Button_読込.PerformClick()
                Assert.Equal("FEA8A821", dialog.Label_R_SFC.Text)
                Assert.Contains("E000F0 : " & String.Join(" ", Enumerable.Repeat("FF", 16)), Log())
                ' With the size left blank, the read is refused with a single 入力エラー message.
                dialog.TextBox_SFC_R_SIZE.Text = ""
                Assert.Equal("入力エラー", Answer(AddressOf dialog.Button_読込.PerformClick, Yes).Single().Split(":"c)(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub Data_save_writes_the_last_read()
        Run(Sub()
                Connect()
                Click(Main.デバッグ_ブートセクター読込_チップ1C00000)
                Dim path = IO.Path.Combine(Folder, "data.bin")
                ' Data save writes whatever the last debug read returned, here chip 1's erased
                ' boot sector of 256 FF bytes.
                Answer(Sub() Click(Main.デバッグ_データ保存), FileName(path))
                Assert.Equal(Enumerable.Repeat(CByte(&HFF), 256), IO.File.ReadAllBytes(path))
            End Sub)
    End Sub

    <Fact>
    Public Sub Array_contents_list_the_slot_table()
        Run(Sub()
                Connect()
                Drop(0, Save("menu.sfc", Menu()))
                Drop(1, Save("one.sfc", Game1))
                Click(Main.デバッグ_配列内容)
                ' SMC_SIZE is the byte count in hex, and ROM counts &H80000 blocks: the menu's
                ' &H80000 is 1 and Game1's &H100000 is 2. Only Game1 has SRAM, and the unused slot
                ' 2 shows zeros and False.
                Assert.Contains("INDEX  SMC_SIZE   MODE  ROM   SRAM  SET" & vbLf &
                                "0      080000     1     1     0     True" & vbLf &
                                "1      100000     1     2     1     True" & vbLf &
                                "2      000000     0     0     0     False", Log())
            End Sub)
    End Sub

End Class

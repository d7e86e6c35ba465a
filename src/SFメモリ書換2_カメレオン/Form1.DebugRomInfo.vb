' Runs the main form's debug menu and its ROM-information and ROM-dump buttons for a cassette
' reached through the カメレオン port routines. Most hardware handlers follow one pattern: IO基本設定
' prepares the ports, デバイス読込 checks a chip address (2^21*6 or 2^21*7), the work runs, and
' カセット交換ポート設定 returns the ports to the cassette-swap state before the handler leaves.
' Button_ROM情報取得 decodes the hidden sector into the shared arrays Hideen_F_SIZE, Hideen_B_SIZE and
' Hideen_MODE and fills ListView_SFM_MENU. Button_ROM吸い出し relies on those arrays and on the list
' order to place and size a dump, then サム計算 checks the dump against its header checksum. ReadData
' is the shared buffer that the reads fill and the header parsers read.
Namespace SFメモリ書換2_カメレオン
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "デバッグメニュー処理"

#Region "Debug MPU"
    '-----------------------------------------------------------------
    Private Sub デバッグ_IO24002407読込_Click(sender As Object, e As EventArgs) Handles デバッグ_IO24002407読込.Click
        ' The ports are set up first so that the 2400–2407 status read that follows talks to the
        ' device in its base configuration.
        IO基本設定()
        ステータス_2400()
    End Sub

    '-----------------------------------------------------------------
#End Region

#Region "Debug メモリ交換ツール"
    '-----------------------------------------------------------------
    Private Sub デバッグ_チップ書込_チップ2E00000_Click(sender As Object, e As EventArgs) Handles デバッグ_チップ書込_チップ2E00000.Click

        書き込むファイル("")

        ' ファイルデータ is the flag read after 書き込むファイル; when it is False nothing touches the hardware,
        ' so no port restore is needed on that path.
        If ファイルデータ = True Then

            ReDim Preserve WriteData(WriteData.Length - 1)

            IO基本設定()
            ' The second chip, at 2^21*7, must answer before writing; on failure the ports are
            ' restored before leaving so the cassette can still be swapped.
            If デバイス読込(2 ^ 21 * 7) = False Then
                カセット交換ポート設定()
                Exit Sub
            End If
            プログレスバー設定1(0, WriteData.Length - 1)

            SFM書込(WriteData, 2 ^ 21 * 7)
            ' Lets the form repaint and the progress bar update between the long write and the
            ' read-back.
            My.Application.DoEvents()

            ' Reads back exactly WriteData.Length bytes from the same address, so the two CRC32
            ' values below cover buffers of equal length.
            ROM_SRAM読込(0, 2 ^ 21 * 7, WriteData.Length, 9, 0)

            ' A mismatch is still reported as a finished write, only marked in red; the handler
            ' does not retry or stop.
            Dim CRC1 As String = CRC計算(WriteData, 0, WriteData.Length - 1)
            Dim CRC2 As String = CRC計算(ReadData, 0, ReadData.Length - 1)
            If CRC1 = CRC2 Then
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
    '-----------------------------------------------------------------
    Private Sub デバッグ_セクタープロテクト解除_チップ1C00000_Click(sender As Object, e As EventArgs) Handles デバッグ_セクタープロテクト解除_チップ1C00000.Click
        セクター解除プロテクト(2 ^ 21 * 6)
    End Sub
    '-----------------------------------------------------------------
    Private Sub デバッグ_セクタープロテクト解除_チップ2E00000_Click(sender As Object, e As EventArgs) Handles デバッグ_セクタープロテクト解除_チップ2E00000.Click
        セクター解除プロテクト(2 ^ 21 * 7)
    End Sub
    '-----------------------------------------------------------------
    Private Sub デバッグ_INDEXバンク設定_Click(sender As Object, e As EventArgs) Handles デバッグ_INDEXバンク設定.Click
        ' Opens the bank-setting form without blocking; this handler does no port setup of its
        ' own.
        SFメモリバンク設定.Show()
    End Sub
    '-----------------------------------------------------------------
    Private Sub デバッグ_リニアモード設定_Click(sender As Object, e As EventArgs) Handles デバッグ_リニアモード設定.Click
        ' Switches the device into linear mode between the usual port setup and the port restore,
        ' then logs it.
        IO基本設定()
        リニアモード()
        LIST_MSG("リニアモード設定")
        LIST_MSG("")
        カセット交換ポート設定()
    End Sub
    '-----------------------------------------------------------------
    Private Sub デバッグ_メニューセクター保存_Click(sender As Object, e As EventArgs) Handles デバッグ_メニューセクター保存.Click
        メニュー保存 = True
        ' PerformClick raises the write button's Click synchronously, so メニュー保存 is True for
        ' exactly the duration of that handler and reset immediately afterwards.
        Button_書換.PerformClick()
        メニュー保存 = False
    End Sub
    '-----------------------------------------------------------------
#End Region

#Region "Debug ROMイメージ"
    '-----------------------------------------------------------------
    Private Sub デバッグ_ROM情報読込_Click(sender As Object, e As EventArgs) Handles デバッグ_ROM情報読込.Click

        ' The array has 65 slots, but only the first 8 bytes are sent as the command below.
        Dim CMD_D(64) As Byte
        Dim HEADER As Byte = 0
        Dim MODE As Byte = 9

        ' Allocates a 32 KB buffer; the header fields parsed below all lie at 0x7FC0–0x7FD8,
        ' inside it.
        ReDim ReadData(2 ^ 15 - 1)

        カメレオン入出力ポート設定(254)
        カメレオン制御ポート設定(255)
        カメレオン制御ポート設定(9)

        アドレス設定(32768)

        ' The eight command bytes are sent as one block; HEADER and MODE fill positions 5 and 6,
        ' so changing those locals changes the request.
        CMD_D(0) = &H60
        CMD_D(1) = 0
        CMD_D(2) = 0
        CMD_D(3) = 2
        CMD_D(4) = &H80
        CMD_D(5) = HEADER
        CMD_D(6) = MODE
        CMD_D(7) = 0
        カメレオンコマンド書込(CMD_D, 8)

        カメレオンデータ読取(ReadData, 2 ^ 15)

        カメレオン制御ポート設定(255)


        ' Each line parses one field of the standard SNES internal header that begins at 0x7FC0 in
        ' the 32 KB just read.
        LIST_MSG("タイトル  ：" & SNES_タイトル(ReadData))
        LIST_MSG("CARTタイプ：" & SNES_CARTタイプ(ReadData))
        LIST_MSG("ROMタイプ ：" & SNES_ROMタイプ(ReadData))
        LIST_MSG("ROMサイズ ：" & SNES_ROMサイズ(ReadData))
        LIST_MSG("SRAMサイズ：" & SNES_SRAMサイズ(ReadData))
        LIST_MSG("")

        カセット交換ポート設定()

    End Sub
    '-----------------------------------------------------------------
    Function SNES_タイトル(ByVal ROM_FILE() As Byte) As String
        Dim SUB_DATA(20) As Byte
        For R = 32704 To 32724
            SUB_DATA(R - 32704) = ROM_FILE(R)
        Next

        ' Code page 932 is Shift_JIS, so Japanese titles decode correctly; trailing padding spaces
        ' stay in the returned string.
        Return System.Text.Encoding.GetEncoding(932).GetString(SUB_DATA)
    End Function
    '-----------------------------------------------------------------
    Function SNES_ROMタイプ(ByVal ROM_FILE() As Byte) As String
        Select Case ROM_FILE(32725)
            Case &H20
                Return "低速スキップ (SLOW LoROM)"
            Case &H21
                Return "低速リニア (SLOW HiROM)"
            Case &H23
                Return "低高速スキップ (S/F LoROM)"
            Case &H30
                Return "高速スキップ (FAST LoROM)"
            Case &H31
                Return "高速リニア (FAST HiROM)"
            Case &H32
                Return "高速リニア (FAST HiROM)"
            Case &H35
                Return "低高速リニア (S/F HiROM)"
            Case &H3A
                Return "高速リニア (FAST HiROM)"
            Case Else
                Return "不明"
        End Select
    End Function
    '-----------------------------------------------------------------
    Function SNES_CARTタイプ(ByVal ROM_FILE() As Byte) As String
        Select Case ROM_FILE(32726)
            Case 0
                Return "ROM"
            Case 1
                Return "ROM+RAM"
            Case 2
                Return "ROM+BAT+RAM"
            Case 3
                Return "ROM+DSP"
            Case 4
                Return "ROM+RAM+DSP"
            Case 5
                Return "ROM+BAT+RAM+DSP"
            Case &H13
                Return "ROM+S-FX"
            Case &H14
                Return "ROM+RAM+S-FX"
            Case &H15
                Return "ROM+BAT+RAM+S-FX"
            Case &H1A
                Return "ROM+RAM+S-FX"
            Case &H32
                Return "ROM+BAT+RAM+SA1(sample)"
            Case &H34
                Return "ROM+RAM+SA1"
            Case &H35
                Return "ROM+BAT+RAM+SA1"
            Case &H36
                Return "ROM+SA1"
            Case &H43
                Return "ROM+S-DD1"
            Case &H45
                Return "ROM+BAT+RAM+S-DD1"
            Case &H55
                Return "ROM+BAT+RAM+S-RTC"
            Case &HE5
                Return "ROM+BAT+RAM+MCC"
            Case &HF3
                Return "ROM+CX4"
            Case &HF5
                Return "ROM+BAT+RAM+SPC7110"
            Case &HF6
                Return "ROM+BAT+ST-01*(4KRAM内臓)"
            Case &HF9
                Return "ROM+BAT+RAM+SPC7110+S-RTC1"
            Case Else
                Return "不明"
        End Select
    End Function
    '-----------------------------------------------------------------
    Function SNES_ROMサイズ(ByVal ROM_FILE() As Byte) As String
        Select Case ROM_FILE(32727)
            Case 7
                Return "128 Kbyte (1 Mbit)"
            Case 8
                Return "256 Kbyte (2 Mbit)"
            Case 9
                Return "512 Kbyte (4 Mbit)"
            Case 10
                Return "1024 Kbyte (8 Mbit)"
            Case 11
                Return "2048 Kbyte (16 Mbit)"
            Case 12
                Return "4096 Kbyte (32 Mbit)"
            Case 13
                Return "8192 Kbyte (64 Mbit)"
            Case Else
                Return "不明"
        End Select
    End Function
    '-----------------------------------------------------------------
    Function SNES_SRAMサイズ(ByVal ROM_FILE() As Byte) As String
        Select Case ROM_FILE(32728)
            Case 0
                Return "なし"
            Case 1
                Return "2 Kbyte($800)"
            Case 2
                Return "4 Kbyte($1000)"
            Case 3
                Return "8 Kbyte($2000)"
            Case 4
                Return "16 Kbyte($4000)"
            Case 5
                Return "32 Kbyte($8000)"
            Case 6
                Return "64 Kbyte($10000)"
            Case 7
                Return "128 Kbyte($20000)"
            Case Else
                Return "不明"
        End Select
    End Function
    '-----------------------------------------------------------------
    Private Sub デバッグ_ROM読込_Click(sender As Object, e As EventArgs) Handles デバッグ_ROM読込.Click
        ' Opens the ROM read form without blocking.
        ROM読込.Show()
    End Sub
    '-----------------------------------------------------------------
    Private Sub デバッグ_データ保存_Click(sender As Object, e As EventArgs) Handles デバッグ_データ保存.Click

        ファイル保存(ReadData, "", "")

    End Sub
    '-----------------------------------------------------------------
    Private Sub デバッグ_配列内容_Click(sender As Object, e As EventArgs) Handles デバッグ_配列内容.Click
        ' Prints one row per slot 0–7; the columns after SMC_SIZE are the three Hidden_Sector
        ' values for that slot.
        LIST_MSG("INDEX  SMC_SIZE   MODE  ROM   SRAM  SET")
        For R = 0 To 7
            ' Unset slots print 000000 rather than reading SMC_ROM_FILE(R).
            If ROM_SET(R) = False Then
                LIST_MSG(R & "      " & "000000" & "     " & Hidden_Sector(R, 0) & "     " & Hidden_Sector(R, 1) & "     " & Hidden_Sector(R, 2) & "     " & ROM_SET(R))
            Else
                ' The file length is printed in hex and padded to six digits, so a 524,288-byte
                ' file shows as 080000.
                LIST_MSG(R & "      " & Hex(SMC_ROM_FILE(R).length).PadLeft(6, "0") & "     " & Hidden_Sector(R, 0) & "     " & Hidden_Sector(R, 1) & "     " & Hidden_Sector(R, 2) & "     " & ROM_SET(R))
            End If

        Next
        LIST_MSG("")
    End Sub
    '-----------------------------------------------------------------
    Private Sub デバッグ_書込設定_Click(sender As Object, e As EventArgs) Handles デバッグ_書込設定.Click
        書込設定.Show()
    End Sub
    ''' <summary>
    ''' Only the first chip at 2^21*6 is checked. Reset_Command then runs whether or not recognition
    ''' succeeded, so the chip is left reset in both cases.
    ''' </summary>
    Private Sub カセット認識テストToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles カセット認識テストToolStripMenuItem.Click
        IO基本設定()
        If デバイス読込((2 ^ 21) * 6) = True Then
            LIST_MSG("カセット認識ＯＫ")
            LIST_MSG("")
        End If
        Reset_Command((2 ^ 21) * 6)
        カセット交換ポート設定()
    End Sub
    '-----------------------------------------------------------------
#End Region

#End Region

    ''' <summary>
    ''' Works out what the inserted cassette holds and fills ListView_SFM_MENU. Row order matters,
    ''' because the dump handler uses a row's index as the slot index into the Hideen_* arrays. Each
    ''' recognised branch lists the result, disables this button, enables the swap button and exits.
    ''' Only the final fallback lists 不明 and leaves this button enabled so the user can retry.
    ''' </summary>
    Private Sub Button_ROM情報取得_Click(sender As Object, e As EventArgs) Handles Button_ROM情報取得.Click

        リストクリアROM情報()
        IO基本設定()
        ' Both chips, 2^21*6 and 2^21*7, must answer; if either fails, the dump and save-data
        ' groups are disabled and the ports restored.
        If デバイス読込((2 ^ 21) * 6) = False Then   'メニュー存在チェック
            イネーブル設定_ROM情報(False)
            カセット交換ポート設定()
            Exit Sub
        End If

        If デバイス読込((2 ^ 21) * 7) = False Then   'メニュー存在チェック
            イネーブル設定_ROM情報(False)
            カセット交換ポート設定()
            Exit Sub
        End If
        Dim F_STR As String
        Dim F_STR_N As String
        Dim MODE_STR As String
        Dim F_STR_SIZE As String
        Dim B_STR_SIZE As String
        Dim TITLE As String


        隠しセクター読込((2 ^ 21) * 6)


        ' The hidden sector holds eight 8-byte entries. An entry whose byte at offset 2 is 0 or
        ' 255 is treated as empty and skipped, so its Hideen_* slots keep whatever values they
        ' already held.
        For R = 0 To 7
            If ReadData(2 + R * 8) <> 0 AndAlso ReadData(2 + R * 8) <> 255 Then
                Dim MRS(4) As Integer

                MRS = Hideen_MRS(R * 8)

                ' The first decoded field selects the backup size stored per slot: 0→1, 1→4, 2→16,
                ' 3→0. Any other value leaves the slot unchanged.
                If MRS(0) = 0 Then
                    Hideen_B_SIZE(R) = 1
                ElseIf MRS(0) = 1 Then
                    Hideen_B_SIZE(R) = 4
                ElseIf MRS(0) = 2 Then
                    Hideen_B_SIZE(R) = 16
                ElseIf MRS(0) = 3 Then
                    Hideen_B_SIZE(R) = 0
                End If


                ' The size field is stored plus one; the dump multiplies it by 512 KB, so a raw 3
                ' becomes 4 and a 2 MB dump.
                Hideen_F_SIZE(R) = MRS(1) + 1
                Hideen_MODE(R) = MRS(2)

            End If
        Next

        ' The same command is issued before reading in the dump handler, so both reads see the
        ' cassette in the same state.
        One_Command(2 ^ 13 + 2 ^ 10, 5, &HF, 7)

        'MENUタイトル読込
        ROM_SRAM読込(0, (2 ^ 21) * 6, 2 ^ 16, 9, 0)

        '最初のマルチメニュー
        F_STR = SAV_ROM_TITLE(ReadData, &H7FC0, 20)
        ' The titles compared here are 21 characters including the padding spaces, so the match
        ' must be exact, not a prefix.
        If F_STR = "MENU PROGRAM         " Then
            ' The menu entries are read from 384 KB past the first chip's base; each entry
            ' occupies an 8 KB block, so eight entries fill the 64 KB read.
            ROM_SRAM読込(0, (2 ^ 21) * 6 + 1024 * 384, 2 ^ 16, 9, 0)
            For R = 0 To 7
                ' Row 0 is always the menu program itself, listed as LoROM with size 1 and backup
                ' 0 rather than from the hidden-sector arrays.
                If R = 0 Then
                    Dim SUB_items(4) As String

                    SUB_items(0) = "0"
                    SUB_items(1) = "マルチメニュー"
                    SUB_items(2) = "LoROM"
                    SUB_items(3) = "1"
                    SUB_items(4) = "0"

                    ListView_SFM_MENU.Items.Add(New System.Windows.Forms.ListViewItem(SUB_items))
                Else
                    ' An entry block that begins with 0xFF ends the list, so rows stop at the
                    ' first unused slot.
                    If ReadData(R * 8192) = &HFF Then
                        Exit For
                    End If
                    F_STR_N = R
                    F_STR_SIZE = CStr(Hideen_F_SIZE(R))
                    B_STR_SIZE = CStr(Hideen_B_SIZE(R))
                    ' The entry's title is the 68 bytes starting at offset 19 of its 8 KB block,
                    ' decoded as Shift_JIS and right-trimmed for display.
                    Dim 変換後(67) As Byte
                    For V = 0 To 67
                        変換後(V) = ReadData(V + (R * 8192 + 19))
                    Next
                    TITLE = System.Text.Encoding.GetEncoding(932).GetString(変換後)

                    ' A mode of 0 is shown as LoROM and any other value as HiROM.
                    If Hideen_MODE(R) = 0 Then
                        MODE_STR = "LoROM"
                    Else
                        MODE_STR = "HiROM"
                    End If

                    Dim SUB_items(4) As String

                    SUB_items(0) = F_STR_N
                    SUB_items(1) = RTrim(TITLE)
                    SUB_items(2) = MODE_STR
                    SUB_items(3) = F_STR_SIZE
                    SUB_items(4) = B_STR_SIZE

                    ListView_SFM_MENU.Items.Add(New System.Windows.Forms.ListViewItem(SUB_items))
                End If
            Next
            イネーブル設定_ROM情報(True)
            ROM情報_カセット取替_イネーブル(False, True)
            ' Selecting row 0 and focusing the list means the dump button has a selection straight
            ' away.
            ListView_SFM_MENU.Items(0).Selected = True
            ListView_SFM_MENU.Select()

            LIST_MSG("ROM情報取得ＯＫ")
            LIST_MSG("")
            カセット交換ポート設定()
            Exit Sub
        End If

        ' This title is listed as a single row built from slot 0 of the hidden-sector arrays.
        If F_STR = "ADD-ON BASE CASSETE  " Then
            F_STR_N = 0
            F_STR_SIZE = CStr(Hideen_F_SIZE(0))
            B_STR_SIZE = CStr(Hideen_B_SIZE(0))
            TITLE = F_STR
            If Hideen_MODE(0) = 0 Then
                MODE_STR = "LoROM"
            Else
                MODE_STR = "HiROM"
            End If

            Dim SUB_items(4) As String

            SUB_items(0) = F_STR_N
            SUB_items(1) = TITLE
            SUB_items(2) = MODE_STR
            SUB_items(3) = F_STR_SIZE
            SUB_items(4) = B_STR_SIZE

            ListView_SFM_MENU.Items.Add(New System.Windows.Forms.ListViewItem(SUB_items))
            イネーブル設定_ROM情報(True)
            ROM情報_カセット取替_イネーブル(False, True)
            ListView_SFM_MENU.Items(0).Selected = True
            ListView_SFM_MENU.Select()

            LIST_MSG("ROM情報取得ＯＫ")
            LIST_MSG("")
            カセット交換ポート設定()
            Exit Sub
        End If

        ' These five titles, truncated to 21 characters, are also listed as a single game using
        ' slot 0, ahead of the generic header checks below.
        If F_STR = "WWF SUPER WRESTLEMANI" OrElse
           F_STR = "SUPER FORMATION SOCCE" OrElse
           F_STR = "SP MOMOTAROU DENTETSU" OrElse
           F_STR = "YUYU NO QUIZ DE GO!GO" OrElse
           F_STR = "KENTOUOU WORLDCHAMPIO" Then
            F_STR_N = 0
            F_STR_SIZE = CStr(Hideen_F_SIZE(0))
            B_STR_SIZE = CStr(Hideen_B_SIZE(0))
            TITLE = F_STR
            If Hideen_MODE(0) = 0 Then
                MODE_STR = "LoROM"
            Else
                MODE_STR = "HiROM"
            End If

            Dim SUB_items(4) As String

            SUB_items(0) = F_STR_N
            SUB_items(1) = TITLE
            SUB_items(2) = MODE_STR
            SUB_items(3) = F_STR_SIZE
            SUB_items(4) = B_STR_SIZE

            ListView_SFM_MENU.Items.Add(New System.Windows.Forms.ListViewItem(SUB_items))
            イネーブル設定_ROM情報(True)
            ROM情報_カセット取替_イネーブル(False, True)
            ListView_SFM_MENU.Items(0).Selected = True
            ListView_SFM_MENU.Select()

            LIST_MSG("ROM情報取得ＯＫ")
            LIST_MSG("")
            カセット交換ポート設定()
            Exit Sub
        End If

        ' A generic LoROM check: the map byte at 0x7FD5 must be 0x20, 0x23, 0x30 or 0x32, and the
        ' ROM-size byte must be 7 to 13, the range SNES_ROMサイズ recognises.
        If ReadData(&H7FD5) = &H20 OrElse ReadData(&H7FD5) = &H23 OrElse ReadData(&H7FD5) = &H30 OrElse ReadData(&H7FD5) = &H32 Then
            If ReadData(&H7FD7) > 6 AndAlso ReadData(&H7FD7) < 14 Then
                F_STR_N = 0
                F_STR_SIZE = CStr(Hideen_F_SIZE(0))
                B_STR_SIZE = CStr(Hideen_B_SIZE(0))
                ' For this LoROM case the title is the one already read from 0x7FC0.
                TITLE = F_STR
                If Hideen_MODE(0) = 0 Then
                    MODE_STR = "LoROM"
                Else
                    MODE_STR = "HiROM"
                End If

                Dim SUB_items(4) As String

                SUB_items(0) = F_STR_N
                SUB_items(1) = TITLE
                SUB_items(2) = MODE_STR
                SUB_items(3) = F_STR_SIZE
                SUB_items(4) = B_STR_SIZE

                ListView_SFM_MENU.Items.Add(New System.Windows.Forms.ListViewItem(SUB_items))
                イネーブル設定_ROM情報(True)
                ROM情報_カセット取替_イネーブル(False, True)
                ListView_SFM_MENU.Items(0).Selected = True
                ListView_SFM_MENU.Select()

                LIST_MSG("ROM情報取得ＯＫ")
                LIST_MSG("")
                カセット交換ポート設定()
                Exit Sub
            End If
        End If

        ' The same test on a HiROM layout: header at 0xFFC0, map byte 0x21, 0x31 or 0x3A, and a
        ' size byte of 7 to 13.
        If ReadData(&HFFD5) = &H21 OrElse ReadData(&HFFD5) = &H31 OrElse ReadData(&HFFD5) = &H3A Then
            If ReadData(&HFFD7) > 6 AndAlso ReadData(&HFFD7) < 14 Then
                F_STR_N = 0
                F_STR_SIZE = CStr(Hideen_F_SIZE(0))
                B_STR_SIZE = CStr(Hideen_B_SIZE(0))
                TITLE = SAV_ROM_TITLE(ReadData, &HFFC0, 20)
                If Hideen_MODE(0) = 0 Then
                    MODE_STR = "LoROM"
                Else
                    MODE_STR = "HiROM"
                End If

                Dim SUB_items(4) As String

                SUB_items(0) = F_STR_N
                SUB_items(1) = TITLE
                SUB_items(2) = MODE_STR
                SUB_items(3) = F_STR_SIZE
                SUB_items(4) = B_STR_SIZE

                ListView_SFM_MENU.Items.Add(New System.Windows.Forms.ListViewItem(SUB_items))
                イネーブル設定_ROM情報(True)
                ROM情報_カセット取替_イネーブル(False, True)
                ListView_SFM_MENU.Items(0).Selected = True
                ListView_SFM_MENU.Select()

                LIST_MSG("ROM情報取得ＯＫ")
                LIST_MSG("")
                カセット交換ポート設定()
                Exit Sub
            End If
        End If

        ' A layout with the map byte three bytes later (0x7FD8) and the next check at 0x7FDA
        ' accepting 0, 0x33 or 0xFF; only 15 title characters are read in this case.
        If ReadData(&H7FD8) = &H20 OrElse ReadData(&H7FD8) = &H30 Then
            If ReadData(&H7FDA) = 0 OrElse ReadData(&H7FDA) = &H33 OrElse ReadData(&H7FDA) = &HFF Then
                F_STR_N = 0
                F_STR_SIZE = CStr(Hideen_F_SIZE(0))
                B_STR_SIZE = CStr(Hideen_B_SIZE(0))
                TITLE = SAV_ROM_TITLE(ReadData, &H7FC0, 15)
                If Hideen_MODE(0) = 0 Then
                    MODE_STR = "LoROM"
                Else
                    MODE_STR = "HiROM"
                End If

                Dim SUB_items(4) As String

                SUB_items(0) = F_STR_N
                SUB_items(1) = TITLE
                SUB_items(2) = MODE_STR
                SUB_items(3) = F_STR_SIZE
                SUB_items(4) = B_STR_SIZE

                ListView_SFM_MENU.Items.Add(New System.Windows.Forms.ListViewItem(SUB_items))
                イネーブル設定_ROM情報(True)
                ROM情報_カセット取替_イネーブル(False, True)
                ListView_SFM_MENU.Items(0).Selected = True
                ListView_SFM_MENU.Select()

                LIST_MSG("ROM情報取得ＯＫ")
                LIST_MSG("")
                カセット交換ポート設定()
                Exit Sub
            End If
        End If

        ' The HiROM counterpart of the previous check, using 0xFFD8, 0xFFDA and a 15-character
        ' title at 0xFFC0.
        If ReadData(&HFFD8) = &H21 OrElse ReadData(&HFFD8) = &H31 Then
            If ReadData(&HFFDA) = 0 OrElse ReadData(&HFFDA) = &H33 OrElse ReadData(&HFFDA) = &HFF Then
                F_STR_N = 0
                F_STR_SIZE = CStr(Hideen_F_SIZE(0))
                B_STR_SIZE = CStr(Hideen_B_SIZE(0))
                TITLE = SAV_ROM_TITLE(ReadData, &HFFC0, 15)
                If Hideen_MODE(0) = 0 Then
                    MODE_STR = "LoROM"
                Else
                    MODE_STR = "HiROM"
                End If

                Dim SUB_items(4) As String

                SUB_items(0) = F_STR_N
                SUB_items(1) = TITLE
                SUB_items(2) = MODE_STR
                SUB_items(3) = F_STR_SIZE
                SUB_items(4) = B_STR_SIZE

                ListView_SFM_MENU.Items.Add(New System.Windows.Forms.ListViewItem(SUB_items))
                イネーブル設定_ROM情報(True)
                ROM情報_カセット取替_イネーブル(False, True)
                ListView_SFM_MENU.Items(0).Selected = True
                ListView_SFM_MENU.Select()

                LIST_MSG("ROM情報取得ＯＫ")
                LIST_MSG("")
                カセット交換ポート設定()
                Exit Sub
            End If
        End If

        '-------------------------------------
        '他カセットと認識
        '-------------------------------------
        Dim SUB_items_de(4) As String

        ' Nothing matched. A placeholder row is listed, the dump and save groups stay disabled,
        ' and the info button stays enabled so the user can retry.
        SUB_items_de(0) = "0"
        SUB_items_de(1) = "不明"
        SUB_items_de(2) = "----"
        SUB_items_de(3) = "-"
        SUB_items_de(4) = "-"

        ListView_SFM_MENU.Items.Add(New System.Windows.Forms.ListViewItem(SUB_items_de))
        イネーブル設定_ROM情報(False)
        ROM情報_カセット取替_イネーブル(True, False)
        LIST_MSG("ROM情報 不明")
        LIST_MSG("")

        カセット交換ポート設定()

    End Sub
    '----------------------------------------------------------------------------------------------
    Sub イネーブル設定_ROM情報(TF As Boolean)
        ' Turns the ROM-dump and save-data groups on or off together.
        GroupBox_ROM吸い出し.Enabled = TF
        GroupBox_セーブデータ.Enabled = TF
    End Sub
    '----------------------------------------------------------------------------------------------
    Sub イネーブル設定2(TF As Boolean)
        ' Locks the three transfer buttons while a dump is running and unlocks them when it
        ' finishes.
        Button_ROM吸出.Enabled = TF
        Button_SRAM読込.Enabled = TF
        Button_SRAM書込.Enabled = TF
    End Sub
    '----------------------------------------------------------------------------------------------
    Sub リストクリアROM情報()
        ListView_SFM_MENU.Items.Clear()
    End Sub
    '----------------------------------------------------------------------------------------------
    Sub ROM情報_カセット取替_イネーブル(TF1 As Boolean, TF2 As Boolean)
        ' The two buttons are toggled separately: after a successful read the info button is off
        ' and the swap button on, and a cassette swap reverses this.
        Button_ROM情報取得.Enabled = TF1
        Button_カセット交換.Enabled = TF2
    End Sub
    ''' <summary>
    ''' Restores the swap-state ports first, then clears the list and resets the buttons, so a new
    ''' ROM-information read is needed before dumping.
    ''' </summary>
    Private Sub Button_カセット取り替え_Click(sender As Object, e As EventArgs) Handles Button_カセット交換.Click
        カセット交換ポート設定()
        リストクリアROM情報()
        イネーブル設定_ROM情報(False)
        ROM情報_カセット取替_イネーブル(True, False)
        LIST_MSG("カセットを交換してください。")
        LIST_COLOR(Color.Blue)
        LIST_MSG("交換後「ROM情報取得」をクリックしてください。")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")
    End Sub
    Private Sub Button_ROM吸い出し_Click(sender As Object, e As EventArgs) Handles Button_ROM吸出.Click
        Dim TITLE As String

        ' A selected row is required, because its index picks the slot to dump.
        If ListView_SFM_MENU.SelectedItems.Count = 0 Then
            MsgBox("タイトルを選択してください。", MsgBoxStyle.Exclamation, "選択エラー")
            Exit Sub
        End If

        ' The row index equals the hidden-sector slot index, because Button_ROM情報取得 adds rows in
        ' slot order starting at 0.
        Dim SP_INDEX As Integer = ListView_SFM_MENU.SelectedItems(0).Index
        Dim TITLE_N As String = ListView_SFM_MENU.Items(SP_INDEX).SubItems(1).Text

        IO基本設定()
        If デバイス読込((2 ^ 21) * 6) = False Then   'メニュー存在チェック
            カセット交換ポート設定()
            Exit Sub
        End If

        If デバイス読込((2 ^ 21) * 7) = False Then   'メニュー存在チェック
            カセット交換ポート設定()
            Exit Sub
        End If

        イネーブル設定2(False)


        IO基本設定()
        One_Command(2 ^ 13 + 2 ^ 10, 5, &HF, 7)

        Dim REGION As Byte
        ' REGION is the sum of the sizes of the slots before this one, in 512 KB units: with slot
        ' sizes 4 and 2, slot 2 starts at 6 × 512 KB past 2^21*6.
        If SP_INDEX = 0 Then
            REGION = 0
        Else
            For R = 0 To SP_INDEX - 1

                REGION = REGION + Hideen_F_SIZE(R)

            Next
        End If

        ' Size in bytes is slots × 2^16 × 8, i.e. 512 KB per unit: a size of 4 reads 2,097,152
        ' bytes.
        Dim ReadSize As Integer = Hideen_F_SIZE(SP_INDEX) * (2 ^ 16) * 8
        プログレスバー設定1(0, ReadSize - 1)
        LIST_MSG("ROM : [No." & SP_INDEX & "] 吸い出し開始")
        LIST_COLOR(Color.Blue)
        My.Application.DoEvents()

        ROM_SRAM読込(0, ((2 ^ 21) * 6) + (REGION * (2 ^ 16) * 8), ReadSize, 9, &H8000)


        ' The title, and in サム計算 the checksum, are taken from 0x7FC0 or 0xFFC0 according to the
        ' slot's LoROM/HiROM mode.
        Dim ADD_TITLE As Integer
        If Hideen_MODE(SP_INDEX) = 0 Then
            ADD_TITLE = &H7FC0
        Else
            ADD_TITLE = &HFFC0
        End If

        TITLE = RTrim(SAV_ROM_TITLE(ReadData, ADD_TITLE, 20))
        LIST_MSG("ROM : " & TITLE)


        ' サム_NG holds the result text, while サムNG is the form-level flag that サム計算 sets; the
        ' checks below test the flag.
        Dim サム_NG As String
        サム_NG = サム計算(Hideen_F_SIZE(SP_INDEX), Hideen_MODE(SP_INDEX))

        LIST_MSG("ROM : " & サム_NG)

        ' A failed sum on the menu program is expected, so an extra note is added for that title
        ' only.
        If サムNG = True Then
            LIST_COLOR(Color.Red)

            If TITLE = "MENU PROGRAM" Then
                LIST_MSG("ROM : マルチメニュー(MENU PROGRAM)の場合、サムは一致しません。")
                LIST_COLOR(Color.Red)
            End If
        End If


        LIST_MSG("ROM : [No." & SP_INDEX & "] 吸い出し完了")
        LIST_COLOR(Color.Blue)
        LIST_MSG("")


        Dim FILE_その他 As String

        ' The radio button chooses only the save-dialog filter; the data passed to ファイル保存 is the
        ' same either way.
        If RadioButton_SMC.Checked = True Then
            FILE_その他 = "smcファイル|*.smc"
        Else
            FILE_その他 = "sfcファイル|*.sfc"
        End If

        ' The file is saved without asking unless the sum fails on a title other than MENU PROGRAM.
        Dim MB_答え As Integer = vbYes
        If TITLE <> "MENU PROGRAM" Then
            If サムNG = True Then
                MB_答え = MsgBox("サム不一致です。" & vbCrLf & "保存しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, "サム不一致")
            End If
        End If

        If MB_答え = vbYes Then
            ファイル保存(ReadData, TITLE, FILE_その他)
        End If

        プログレスバー設定3()

        イネーブル設定2(True)

        カセット交換ポート設定()
    End Sub

    ''' <summary>
    ''' Returns the checksum report and sets サムNG. It reads the little-endian checksum from the
    ''' header (bytes 0x34,0x12 at 0x7FDE give 0x1234), sums every byte of ReadData, adds extra sums
    ''' for certain sizes, and compares the low 16 bits. F_BLOCK is the size in 512 KB units; sizes
    ''' not listed in the cases use the plain sum.
    ''' </summary>
    Function サム計算(ByVal F_BLOCK As Byte, ByVal MODE As Byte) As String
        サムNG = False

        Dim サム計算結果 As String

        Dim StrSize As String = ""

        Dim SIZE_FLAG As Boolean = False
        Dim キリ番号 As Integer
        Dim サムアドレス As Integer
        Dim サム_SFM As Integer
        Dim 戻り As Integer
        Dim 戻り元 As Integer

        If MODE = 0 Then
            サムアドレス = &H7FDE
        Else
            サムアドレス = &HFFDE
        End If
        サム_SFM = ReadData(サムアドレス)
        サム_SFM = (CInt(ReadData(サムアドレス + 1)) << 8) + サム_SFM

        ' Summing into an Integer and masking to 16 bits only at comparison means, for example, a
        ' total of 0x2ABCD is compared as 0xABCD.
        Dim SAMU_V As Integer
        For R = 0 To ReadData.Length - 1
            SAMU_V = SAMU_V + ReadData(R)
        Next

        戻り = SAMU_V

        戻り元 = SAMU_V

        SAMU_V = 0
        ' For sizes 3, 5, 6 and 7 the extra sums bring the counted total up to 2 MB or 4 MB. For
        ' example, size 5 is 2.5 MB plus three times its last 512 KB, which totals 4 MB.
        Select Case F_BLOCK

            ' 1 MB dump: only if the plain sum fails, the 256 KB at 512 KB–768 KB is counted
            ' again. On a match the dump is cut to 768 KB.
            Case Is = 2

                If (戻り And 65535) <> サム_SFM Then
                    For R = (1024 * 512) To ((1024 * 512) + (1024 * 256)) - 1
                        SAMU_V = SAMU_V + ReadData(R)
                    Next
                    戻り += SAMU_V
                    SIZE_FLAG = True
                    キリ番号 = (1024 * 512) + (1024 * 256)
                    StrSize = "(ファイルリサイズ 2B->1.5B)"
                End If
            ' 1.5 MB dump: the last 512 KB is always counted twice. If that fails, the plain sum
            ' plus three times the 256 KB at 1 MB is tried instead, and on a match the dump is cut
            ' to 1.25 MB.
            Case Is = 3

                For R = (1024 * 1024) To ((1024 * 1024) + (1024 * 512)) - 1
                    SAMU_V = SAMU_V + ReadData(R)
                Next
                戻り += SAMU_V
                StrSize = "(計算リサイズ)"

                If (戻り And 65535) <> サム_SFM Then
                    SAMU_V = 0
                    For rrr = 0 To 2
                        For R = (1024 * 1024) To ((1024 * 1024) + (1024 * 256)) - 1
                            SAMU_V = SAMU_V + ReadData(R)
                        Next
                    Next
                    戻り = 戻り元 + SAMU_V
                    SIZE_FLAG = True
                    キリ番号 = (1024 * 1024) + (1024 * 256)
                    StrSize = "(ファイルリサイズ 3B->2.5B)"
                End If

            Case Is = 5

                For rrr = 0 To 2
                    For R = 1024 * 1024 * 2 To ((1024 * 1024 * 2) + (1024 * 512)) - 1
                        SAMU_V = SAMU_V + ReadData(R)
                    Next
                Next
                戻り = 戻り + SAMU_V
                StrSize = "(計算リサイズ)"

            Case Is = 6

                For R = 1024 * 1024 * 2 To ((1024 * 1024 * 2) + (1024 * 1024)) - 1
                    SAMU_V = SAMU_V + ReadData(R)
                Next
                戻り = 戻り + SAMU_V
                StrSize = "(計算リサイズ)"

            Case Is = 7

                For R = 1024 * 1024 * 3 To ((1024 * 1024 * 3) + (1024 * 512)) - 1
                    SAMU_V = SAMU_V + ReadData(R)
                Next
                戻り = 戻り + SAMU_V
                StrSize = "(計算リサイズ)"

        End Select

        ' ReadData is truncated only when a resize branch set SIZE_FLAG and the sum then matched;
        ' a failed sum leaves the full dump for saving.
        If (戻り And 65535) = サム_SFM Then
            If SIZE_FLAG = True Then
                ReDim Preserve ReadData(キリ番号 - 1)
            End If
            サム計算結果 = "サムOK [" & Hex(戻り And 65535).PadLeft(4, "0") & "(" & Hex(サム_SFM).PadLeft(4, "0") & ")] " & StrSize
        Else
            サム計算結果 = "サムNG [" & Hex(戻り And 65535).PadLeft(4, "0") & "(" & Hex(サム_SFM).PadLeft(4, "0") & ")] " & StrSize
            サムNG = True
        End If
        ' The text has the form "サムOK [ABCD(ABCD)] " plus the size note: the computed value first,
        ' the header value in brackets.
        Return サム計算結果

    End Function

End Class
End Namespace

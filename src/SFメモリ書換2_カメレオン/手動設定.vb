Namespace SFメモリ書換2_カメレオン
Public Class 手動設定

    ''' <summary>
    ''' Fills every combo box with a placeholder at index 0, followed by its choices. The order of
    ''' the choices is the same order ヘッダ編集 uses to map an index to a byte code. Adding, removing or
    ''' reordering an item here must therefore be matched there and in
    ''' ListView_テンプレート_SelectedIndexChanged. The handler also preselects the ROM size from
    ''' ROMサイズ手動, lists the templates and shows ファイル名手動 in the caption.
    ''' </summary>
    Private Sub 手動設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ComboBox_MODE_手動.Items.Add("選択して下さい")
        ComboBox_MODE_手動.Items.Add("SLOW LoROM (低速スキップ)")
        ComboBox_MODE_手動.Items.Add("FAST LoROM (高速スキップ)")
        ComboBox_MODE_手動.Items.Add("SLOW HiROM (低速リニア)")
        ComboBox_MODE_手動.Items.Add("FAST HiROM (高速リニア)")
        ComboBox_MODE_手動.SelectedIndex = 0

        ComboBox_CHIPSET_手動.Items.Add("選択して下さい")
        ComboBox_CHIPSET_手動.Items.Add("ROMのみ")
        ComboBox_CHIPSET_手動.Items.Add("ROM+SRAM+BATTERY")
        ComboBox_CHIPSET_手動.SelectedIndex = 0

        ComboBox_ROMSIZE_手動.Items.Add("選択して下さい")
        ComboBox_ROMSIZE_手動.Items.Add("128 Kbyte (1 Mbit)")
        ComboBox_ROMSIZE_手動.Items.Add("256 Kbyte (2 Mbit)")
        ComboBox_ROMSIZE_手動.Items.Add("512 Kbyte (4 Mbit)")
        ComboBox_ROMSIZE_手動.Items.Add("1024 Kbyte (8 Mbit)")
        ComboBox_ROMSIZE_手動.Items.Add("2048 Kbyte (16 Mbit)")
        ComboBox_ROMSIZE_手動.Items.Add("4096 Kbyte (32 Mbit)")
        ' Picks the smallest listed size that holds ROMサイズ手動 bytes; for example, 300000 is above
        ' 262144 and at most 524288, so index 3 (512 Kbyte) is chosen. A value above 4096 * 1024
        ' matches no branch and leaves the placeholder at index 0 selected, so エラー stops on the
        ' ROM size check until the user chooses a size.
        If ROMサイズ手動 <= 128 * 1024 Then
            ComboBox_ROMSIZE_手動.SelectedIndex = 1
        ElseIf ROMサイズ手動 <= 256 * 1024 Then
            ComboBox_ROMSIZE_手動.SelectedIndex = 2
        ElseIf ROMサイズ手動 <= 512 * 1024 Then
            ComboBox_ROMSIZE_手動.SelectedIndex = 3
        ElseIf ROMサイズ手動 <= 1024 * 1024 Then
            ComboBox_ROMSIZE_手動.SelectedIndex = 4
        ElseIf ROMサイズ手動 <= 2048 * 1024 Then
            ComboBox_ROMSIZE_手動.SelectedIndex = 5
        ElseIf ROMサイズ手動 <= 4096 * 1024 Then
            ComboBox_ROMSIZE_手動.SelectedIndex = 6
        End If

        ComboBox_SRAM_手動.Items.Add("選択して下さい")
        ComboBox_SRAM_手動.Items.Add("なし")
        ComboBox_SRAM_手動.Items.Add("2 Kbyte")
        ComboBox_SRAM_手動.Items.Add("4 Kbyte")
        ComboBox_SRAM_手動.Items.Add("8 Kbyte")
        ComboBox_SRAM_手動.Items.Add("16 Kbyte")
        ComboBox_SRAM_手動.Items.Add("32 Kbyte")
        ComboBox_SRAM_手動.SelectedIndex = 0

        ComboBox_RELESE_手動.Items.Add("選択して下さい")
        ComboBox_RELESE_手動.Items.Add("日本")
        ComboBox_RELESE_手動.Items.Add("アメリカ")
        ComboBox_RELESE_手動.Items.Add("ヨーロッパ")
        ComboBox_RELESE_手動.Items.Add("スウェーデン")
        ComboBox_RELESE_手動.Items.Add("フィンランド")
        ComboBox_RELESE_手動.Items.Add("デンマーク")
        ComboBox_RELESE_手動.Items.Add("フランス")
        ComboBox_RELESE_手動.Items.Add("オランダ")
        ComboBox_RELESE_手動.Items.Add("スペイン")
        ComboBox_RELESE_手動.Items.Add("ドイツ")
        ComboBox_RELESE_手動.Items.Add("イタリア")
        ComboBox_RELESE_手動.Items.Add("ホンコン")
        ComboBox_RELESE_手動.Items.Add("インドネシア")
        ComboBox_RELESE_手動.Items.Add("韓国")
        ComboBox_RELESE_手動.SelectedIndex = 0

        ' Setmeka has to run before the loop below, which reads meka(0) to meka(255).
        Setmeka() 'メーカーコード一覧作成

        ComboBox_メーカー手動.Items.Add("選択して下さい")
        ' Item i + 1 is the code i in two-digit hex followed by its entry in meka; for example, i
        ' = 10 gives "0A " and then meka(10). ヘッダ編集 subtracts 1 from the selected index to get the
        ' code back.
        For i As Integer = 0 To 255
            ComboBox_メーカー手動.Items.Add((Hex(i).PadLeft(2, CChar("0"))) & " " & (meka(i)))
        Next i
        ComboBox_メーカー手動.SelectedIndex = 0

        ComboBox_VER_手動.Items.Add("選択して下さい")
        ComboBox_VER_手動.Items.Add("1.0")
        ComboBox_VER_手動.Items.Add("1.1")
        ComboBox_VER_手動.Items.Add("1.2")
        ComboBox_VER_手動.Items.Add("1.3")
        ComboBox_VER_手動.Items.Add("1.4")
        ComboBox_VER_手動.Items.Add("1.5")
        ComboBox_VER_手動.Items.Add("1.6")
        ComboBox_VER_手動.Items.Add("1.7")
        ComboBox_VER_手動.Items.Add("1.8")
        ComboBox_VER_手動.Items.Add("1.9")
        ComboBox_VER_手動.SelectedIndex = 0

        ' Index 0 of the list is the manual entry, so list index n stands for the n-th data line
        ' of HEAD_MANU_TITLE; ListView_テンプレート_SelectedIndexChanged relies on this.
        ListView_テンプレート.Items.Add("手動選択")

        Dim sr = New IO.StringReader(My.Resources.HEAD_MANU_TITLE)
        ' The first line of the resource is read and dropped as the column line, since the next
        ' ReadLine overwrites s before the loop starts.
        Dim s As String = sr.ReadLine()
        Dim str() As String
        s = sr.ReadLine()
        While IsNothing(s) = False
            ' Each data line is tab separated; only the first column is shown in the list, and the
            ' other columns are read again when an entry is chosen.
            str = s.Split(vbTab)

            Dim arr() As String = {str(0)}
            ListView_テンプレート.Items.Add(New ListViewItem(arr))

            s = sr.ReadLine()
        End While
        sr.Close()

        ' Selecting item 0 raises SelectedIndexChanged, which returns early for index 0, so the
        ' combo boxes keep the values set above.
        ListView_テンプレート.Items(0).Selected = True
        ListView_テンプレート.Select()

        Me.Text = Me.Text & " [ファイル名 : " & ファイル名手動 & "]"

    End Sub


    ''' <summary>
    ''' Runs the input checks first, then rejects a chipset and SRAM size that disagree: ROM only
    ''' with any SRAM from 2 Kbyte up, or ROM+SRAM+BATTERY with none. Only when both checks pass is
    ''' HEAD_MANU built and 手動設定_TF set to True before closing; on an error the dialog stays open
    ''' with the entries unchanged.
    ''' </summary>
    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click

        If エラー() = False Then
            If ComboBox_CHIPSET_手動.SelectedIndex = 1 AndAlso ComboBox_SRAM_手動.SelectedIndex >= 2 Then
                MsgBox("CHIPSETは「ROMのみ」です。" & vbCrLf & "SRAMサイズを「なし」にするか、CHIPSETを「ROM+SRAM+BATTERY」にして下さい。",
                       vbOKOnly + vbCritical, "構成エラー")
            ElseIf ComboBox_CHIPSET_手動.SelectedIndex = 2 AndAlso ComboBox_SRAM_手動.SelectedIndex = 1 Then
                MsgBox("CHIPSETは「ROM+SRAM+BATTERY」です。" & vbCrLf & "SRAMサイズを「なし」以外にするか、CHIPSETを「ROMのみ」にして下さい。",
                       vbOKOnly + vbCritical, "構成エラー")
            Else
                ヘッダ編集() 'ヘッダ編集
                手動設定_TF = True
                Me.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shows a message and returns True for the first unmet rule, checking in order the title,
    ''' mode, chipset, ROM size, SRAM size, release, maker code and version. Each combo box fails
    ''' while its placeholder at index 0 is selected, and the function returns False when all are
    ''' set. The chipset and SRAM pairing is checked in Button_OK_Click, not here.
    ''' </summary>
    Public Function エラー() As Boolean

        エラー = False

        If TextBox_ROM_TITLE_手動.Text = "" Then
            MsgBox("ROMタイトルを入力してください。", vbExclamation, "ROMタイトル入力エラー")
            エラー = True
            Exit Function
        End If

        If ComboBox_MODE_手動.SelectedIndex = 0 Then
            MsgBox("MODEを選択してください。", vbExclamation, "MODE選択エラー")
            エラー = True
            Exit Function
        End If

        If ComboBox_CHIPSET_手動.SelectedIndex = 0 Then
            MsgBox("CHIPSETを選択してください。", vbExclamation, "CHIPSET選択エラー")
            エラー = True
            Exit Function
        End If

        If ComboBox_ROMSIZE_手動.SelectedIndex = 0 Then
            MsgBox("ROMサイズを選択してください。", vbExclamation, "ROMサイズ選択エラー")
            エラー = True
            Exit Function
        End If

        If ComboBox_SRAM_手動.SelectedIndex = 0 Then
            MsgBox("SRAMサイズを選択してください。", vbExclamation, "SRAMサイズ選択エラー")
            エラー = True
            Exit Function
        End If

        If ComboBox_RELESE_手動.SelectedIndex = 0 Then
            MsgBox("リリースを選択してください。", vbExclamation, "リリース選択エラー")
            エラー = True
            Exit Function
        End If

        If ComboBox_メーカー手動.SelectedIndex = 0 Then
            MsgBox("メーカーコードを選択してください。", vbExclamation, "メーカーコード選択エラー")
            エラー = True
            Exit Function
        End If


        If ComboBox_VER_手動.SelectedIndex = 0 Then
            MsgBox("バージョンを選択してください。", vbExclamation, "バージョン選択エラー")
            エラー = True
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Builds a new 32-byte HEAD_MANU from the controls. Bytes 0x00 to 0x14 hold the title area,
    ''' bytes 0x15 to 0x1B hold the codes from the combo boxes, and bytes 0x1C to 0x1F stay zero. It
    ''' expects エラー to have returned False: with a placeholder selected, the matching code stays 0,
    ''' and the maker code becomes -1.
    ''' </summary>
    Public Sub ヘッダ編集()

        Dim data_MODE As Integer
        Dim data_CARTRIDGE_SYSTEM As Integer
        Dim data_ROM_SIZE As Integer
        Dim data_SRAM_SIZE As Integer
        Dim data_RELEASE As Integer
        Dim data_MEKA As Integer
        Dim data_VER As Integer

        HEAD_MANU = New Byte(31) {}

        ' The whole area starts as spaces, and bytes 14 to 20 get fixed values. Because the title
        ' is capped at 14 bytes, it only ever fills indexes 0 to 13 and never overwrites the fixed
        ' bytes.
        Dim HEADER_TITLE(20) As Byte '0x00-0x14
        For i = 0 To 20
            HEADER_TITLE(i) = &H20
        Next

        HEADER_TITLE(14) = &H20
        HEADER_TITLE(15) = &H5B
        HEADER_TITLE(16) = &H48
        HEADER_TITLE(17) = &H41
        HEADER_TITLE(18) = &H43
        HEADER_TITLE(19) = &H4B
        HEADER_TITLE(20) = &H5D

        ' 日本語をバイト型配列に変換（Shift JIS)
        Dim s As String = TextBox_ROM_TITLE_手動.Text
        ' Code page 932 is Shift JIS, so a full-width character takes 2 bytes. MaxLength 14 counts
        ' characters, not bytes, so for example 10 full-width characters give 20 bytes and are cut
        ' to the first 14 here; a character that would be split there is dropped whole.
        Dim byteArray As Byte() = System.Text.Encoding.GetEncoding(932).GetBytes(s)
        If byteArray.Length > 14 Then
            Do While System.Text.Encoding.GetEncoding(932).GetByteCount(s) > 14
                s = s.Remove(s.Length - 1)
            Loop
            byteArray = System.Text.Encoding.GetEncoding(932).GetBytes(s)
        End If

        ' Bytes past the encoded title keep their space; a 5-byte title, for example, leaves
        ' indexes 5 to 13 as 0x20.
        For i = 0 To byteArray.Length - 1
            HEADER_TITLE(i) = byteArray(i)
        Next

        If ComboBox_MODE_手動.SelectedIndex = 1 Then
            data_MODE = &H20 'SLOW LoROM (低速スキップ)	
        ElseIf ComboBox_MODE_手動.SelectedIndex = 2 Then
            data_MODE = &H30 'FAST LoROM (高速スキップ)	
        ElseIf ComboBox_MODE_手動.SelectedIndex = 3 Then
            data_MODE = &H21 'SLOW HiROM (低速リニア)	
        ElseIf ComboBox_MODE_手動.SelectedIndex = 4 Then
            data_MODE = &H31 'FAST HiROM (高速リニア)	
        End If

        If ComboBox_CHIPSET_手動.SelectedIndex = 1 Then
            data_CARTRIDGE_SYSTEM = &H0 'ROMのみ
        ElseIf ComboBox_CHIPSET_手動.SelectedIndex = 2 Then
            data_CARTRIDGE_SYSTEM = &H2 'ROM+SRAM+BATTERY
        End If

        ' The code rises by one per size step, from 0x07 at 128 Kbyte to 0x0C at 4096 Kbyte; for
        ' example, 1024 Kbyte at index 4 gives 0x0A.
        If ComboBox_ROMSIZE_手動.SelectedIndex = 1 Then
            data_ROM_SIZE = &H7 '0-128 KB
        ElseIf ComboBox_ROMSIZE_手動.SelectedIndex = 2 Then
            data_ROM_SIZE = &H8 '128-256 KB
        ElseIf ComboBox_ROMSIZE_手動.SelectedIndex = 3 Then
            data_ROM_SIZE = &H9 '256-512 KB
        ElseIf ComboBox_ROMSIZE_手動.SelectedIndex = 4 Then
            data_ROM_SIZE = &HA '512-1024 KB
        ElseIf ComboBox_ROMSIZE_手動.SelectedIndex = 5 Then
            data_ROM_SIZE = &HB '1024-2048 KB
        ElseIf ComboBox_ROMSIZE_手動.SelectedIndex = 6 Then
            data_ROM_SIZE = &HC '2048-4096 KB
        End If

        ' The SRAM code is the combo index minus 1, from 0x00 for none to 0x05 for 32 Kbyte.
        If ComboBox_SRAM_手動.SelectedIndex = 1 Then
            data_SRAM_SIZE = &H0 'SRAM なし
        ElseIf ComboBox_SRAM_手動.SelectedIndex = 2 Then
            data_SRAM_SIZE = &H1 ' 2 K Byte
        ElseIf ComboBox_SRAM_手動.SelectedIndex = 3 Then
            data_SRAM_SIZE = &H2 ' 4 K Byte
        ElseIf ComboBox_SRAM_手動.SelectedIndex = 4 Then
            data_SRAM_SIZE = &H3 ' 8 K Byte
        ElseIf ComboBox_SRAM_手動.SelectedIndex = 5 Then
            data_SRAM_SIZE = &H4 '16 K Byte
        ElseIf ComboBox_SRAM_手動.SelectedIndex = 6 Then
            data_SRAM_SIZE = &H5 '32 K Byte
        End If

        ' The release code is likewise the index minus 1, from 0x00 for 日本 at index 1 to 0x0D for
        ' 韓国 at index 14.
        If ComboBox_RELESE_手動.SelectedIndex = 1 Then
            data_RELEASE = &H0 '日本 
        ElseIf ComboBox_RELESE_手動.SelectedIndex = 2 Then
            data_RELEASE = &H1 'アメリカ
        ElseIf ComboBox_RELESE_手動.SelectedIndex = 3 Then
            data_RELEASE = &H2 'ヨーロッパ	
        ElseIf ComboBox_RELESE_手動.SelectedIndex = 4 Then
            data_RELEASE = &H3 'スウェーデン
        ElseIf ComboBox_RELESE_手動.SelectedIndex = 5 Then
            data_RELEASE = &H4 'フィンランド	
        ElseIf ComboBox_RELESE_手動.SelectedIndex = 6 Then
            data_RELEASE = &H5 'デンマーク	
        ElseIf ComboBox_RELESE_手動.SelectedIndex = 7 Then
            data_RELEASE = &H6 'フランス		
        ElseIf ComboBox_RELESE_手動.SelectedIndex = 8 Then
            data_RELEASE = &H7 'オランダ		
        ElseIf ComboBox_RELESE_手動.SelectedIndex = 9 Then
            data_RELEASE = &H8 'スペイン		
        ElseIf ComboBox_RELESE_手動.SelectedIndex = 10 Then
            data_RELEASE = &H9 'ドイツ	
        ElseIf ComboBox_RELESE_手動.SelectedIndex = 11 Then
            data_RELEASE = &HA 'イタリア		
        ElseIf ComboBox_RELESE_手動.SelectedIndex = 12 Then
            data_RELEASE = &HB 'ホンコン		
        ElseIf ComboBox_RELESE_手動.SelectedIndex = 13 Then
            data_RELEASE = &HC 'インドネシア	
        ElseIf ComboBox_RELESE_手動.SelectedIndex = 14 Then
            data_RELEASE = &HD '韓国			
        End If

        ' Item 0 is the placeholder, so index 11 gives code 0x0A, matching the "0A" label built in
        ' the load handler.
        data_MEKA = ComboBox_メーカー手動.SelectedIndex - 1

        ' Version "1.x" gives code x, which is the index minus 1; for example, "1.3" at index 4
        ' gives 0x03.
        If ComboBox_VER_手動.SelectedIndex = 1 Then
            data_VER = &H0
        ElseIf ComboBox_VER_手動.SelectedIndex = 2 Then
            data_VER = &H1
        ElseIf ComboBox_VER_手動.SelectedIndex = 3 Then
            data_VER = &H2
        ElseIf ComboBox_VER_手動.SelectedIndex = 4 Then
            data_VER = &H3
        ElseIf ComboBox_VER_手動.SelectedIndex = 5 Then
            data_VER = &H4
        ElseIf ComboBox_VER_手動.SelectedIndex = 6 Then
            data_VER = &H5
        ElseIf ComboBox_VER_手動.SelectedIndex = 7 Then
            data_VER = &H6
        ElseIf ComboBox_VER_手動.SelectedIndex = 8 Then
            data_VER = &H7
        ElseIf ComboBox_VER_手動.SelectedIndex = 9 Then
            data_VER = &H8
        ElseIf ComboBox_VER_手動.SelectedIndex = 10 Then
            data_VER = &H9
        End If

        ' The title area is copied whole, so the space padding and the fixed bytes 14 to 20 land
        ' in HEAD_MANU too.
        For i = 0 To 20
            HEAD_MANU(i) = HEADER_TITLE(i)
        Next i

        HEAD_MANU(21) = CByte(data_MODE)  '0x15 0x20//0x30//0x21//0x31
        HEAD_MANU(22) = CByte(data_CARTRIDGE_SYSTEM) '0x16
        HEAD_MANU(23) = CByte(data_ROM_SIZE)  '0x17
        HEAD_MANU(24) = CByte(data_SRAM_SIZE)   '0x18
        HEAD_MANU(25) = CByte(data_RELEASE)   '0x19
        HEAD_MANU(26) = CByte(data_MEKA)  '0x1A
        HEAD_MANU(27) = CByte(data_VER)   '0x1B

    End Sub

    ''' <summary>
    ''' Closes without building HEAD_MANU or setting 手動設定_TF.
    ''' </summary>
    Private Sub Button_キャンセル_Click(sender As Object, e As EventArgs) Handles Button_キャンセル.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the Shift JIS byte count rather than the character count, so a full-width character
    ''' counts as 2. This lets the user see when the title goes over the 14 bytes that ヘッダ編集 keeps.
    ''' </summary>
    Private Sub TextBox_ROM_TITLE_手動_TextChanged(sender As Object, e As EventArgs) Handles TextBox_ROM_TITLE_手動.TextChanged
        '文字数を数える。
        Dim len As Integer = System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(TextBox_ROM_TITLE_手動.Text)
        Label_文字数.Text = "[" & len & "]"
    End Sub

    ''' <summary>
    ''' Fills the controls from the chosen template line of HEAD_MANU_TITLE. Each stored hex code is
    ''' turned back into a combo index using the reverse of the tables in ヘッダ編集.
    ''' </summary>
    Private Sub ListView_テンプレート_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_テンプレート.SelectedIndexChanged
        ' The event also fires when the selection is cleared before a new item is selected, and at
        ' that point there is no item to read.
        If ListView_テンプレート.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Dim Select_No As Integer = ListView_テンプレート.SelectedItems(0).Index

        ' Index 0 is the manual entry, which keeps whatever the user has set.
        If Select_No = 0 Then
            Exit Sub
        End If

        Dim sr = New IO.StringReader(My.Resources.HEAD_MANU_TITLE)
        Dim s As String = sr.ReadLine()
        Dim strr() As String

        ' The ReadLine above has already consumed the column line, so Select_No further reads end
        ' on the data line for that list item; for example, Select_No = 1 reads the first data
        ' line.
        For カウンタ As Integer = 0 To Select_No - 1
            s = sr.ReadLine()
        Next

        strr = s.Split(vbTab)

        ' Columns 2 to 8 are hex text, read by adding the &H prefix. Column 4 is not read, so
        ' ComboBox_ROMSIZE_手動 keeps its current selection.
        Dim title As String = strr(1)
        Dim header_mode As Integer = CInt("&H" & strr(2))
        Dim header_cartrige_system As Integer = CInt("&H" & strr(3))
        Dim header_sram_size As Integer = CInt("&H" & strr(5))
        Dim header_release As Integer = CInt("&H" & strr(6))
        Dim header_meka As Integer = CInt("&H" & strr(7))
        Dim header_ver As Integer = CInt("&H" & strr(8))
        sr.Close()

        Dim num_header_mode As Integer
        Dim num_header_cartrige_system As Integer
        Dim num_header_sram_size As Integer
        Dim num_header_release As Integer
        Dim num_header_meka As Integer
        Dim num_header_ver As Integer

        ' An unknown mode code falls back to SLOW LoROM. Below, an unknown chipset code falls back
        ' to ROM+SRAM+BATTERY, an unknown SRAM code to 32 Kbyte, and an unknown release code to
        ' 日本.
        If header_mode = &H20 Then
            num_header_mode = 1
        ElseIf header_mode = &H30 Then
            num_header_mode = 2
        ElseIf header_mode = &H21 Then
            num_header_mode = 3
        ElseIf header_mode = &H31 Then
            num_header_mode = 4
        Else
            num_header_mode = 1
        End If

        If header_cartrige_system = &H0 Then
            num_header_cartrige_system = 1
        ElseIf header_cartrige_system = &H2 Then
            num_header_cartrige_system = 2
        Else
            num_header_cartrige_system = 2
        End If

        If header_sram_size = &H0 Then
            num_header_sram_size = 1
        ElseIf header_sram_size = &H1 Then
            num_header_sram_size = 2
        ElseIf header_sram_size = &H2 Then
            num_header_sram_size = 3
        ElseIf header_sram_size = &H3 Then
            num_header_sram_size = 4
        ElseIf header_sram_size = &H4 Then
            num_header_sram_size = 5
        ElseIf header_sram_size = &H5 Then
            num_header_sram_size = 6
        Else
            num_header_sram_size = 6
        End If

        If header_release = &H0 Then
            num_header_release = 1
        ElseIf header_release = &H1 Then
            num_header_release = 2
        ElseIf header_release = &H2 Then
            num_header_release = 3
        ElseIf header_release = &H3 Then
            num_header_release = 4
        ElseIf header_release = &H4 Then
            num_header_release = 5
        ElseIf header_release = &H5 Then
            num_header_release = 6
        ElseIf header_release = &H6 Then
            num_header_release = 7
        ElseIf header_release = &H7 Then
            num_header_release = 8
        ElseIf header_release = &H8 Then
            num_header_release = 9
        ElseIf header_release = &H9 Then
            num_header_release = 10
        ElseIf header_release = &HA Then
            num_header_release = 11
        ElseIf header_release = &HB Then
            num_header_release = 12
        ElseIf header_release = &HC Then
            num_header_release = 13
        ElseIf header_release = &HD Then
            num_header_release = 14
        Else
            num_header_release = 1
        End If

        ' Maker codes 0x00 to 0xFF map to indexes 1 to 256, reversing the minus 1 in ヘッダ編集; a code
        ' outside that range has no matching item.
        num_header_meka = header_meka + 1

        num_header_ver = header_ver + 1

        ' A version code above 0x09 would give an index past "1.9", so it falls back to "1.0".
        If num_header_ver > 10 Then
            num_header_ver = 1
        End If

        ' Setting the text raises TextChanged, which refreshes the byte-count label for the
        ' template title.
        TextBox_ROM_TITLE_手動.Text = title
        ComboBox_MODE_手動.SelectedIndex = num_header_mode
        ComboBox_CHIPSET_手動.SelectedIndex = num_header_cartrige_system
        ComboBox_SRAM_手動.SelectedIndex = num_header_sram_size
        ComboBox_RELESE_手動.SelectedIndex = num_header_release
        ComboBox_メーカー手動.SelectedIndex = num_header_meka
        ComboBox_VER_手動.SelectedIndex = num_header_ver

    End Sub
End Class
End Namespace

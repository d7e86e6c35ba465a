' Sets up the main window of a tool that drives a USB cartridge reader through DLL_USB_INIT and
' DLL_USB_CLOSE, and lets the user drop ROM image files onto eight slots numbered 0 to 7. On load
' the form refuses to run twice, gathers each slot's designer controls into arrays indexed by
' slot, and loads a fixed-size firmware image; if the connection flag is already set, it
' reconnects. Connect and disconnect share the flag オープンＳＷ and the handle CUSB_HANDLE, and they
' enable or disable the same menu items and group boxes in opposite directions. Each slot's drop
' handler reads the whole file with file_read, hands the bytes to 読込 with the slot number, and
' then stores the array in SMC_ROM_FILE under that slot.
Imports System.IO

Namespace SFメモリ書換2_カメレオン
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the firmware image passed to DLL_USB_INIT; an upper bound of 4096 gives 4097 bytes,
    ''' the same length the loader below forces on the resource.
    ''' </summary>
    Dim fw_bin(4096) As Byte

    ''' <summary>
    ''' Path last dropped on each slot, indexed 0 to 7; it is written even when the extension check
    ''' then rejects the file.
    ''' </summary>
    Dim FILENAME(7) As String      'ファイル名
    Dim FILENAME_BITMAP(7) As String      'ファイル名

    ''' <summary>
    ''' One-byte placeholder until a drop on slot 0 replaces it with the whole file; the other seven
    ''' fields follow the same pattern for their own slots.
    ''' </summary>
    Dim SMC_ROM_FILE0(0) As Byte
    Dim SMC_ROM_FILE1(0) As Byte
    Dim SMC_ROM_FILE2(0) As Byte
    Dim SMC_ROM_FILE3(0) As Byte
    Dim SMC_ROM_FILE4(0) As Byte
    Dim SMC_ROM_FILE5(0) As Byte
    Dim SMC_ROM_FILE6(0) As Byte
    Dim SMC_ROM_FILE7(0) As Byte

    Dim Hidden_Sector_C0(255) As Byte
    Dim Hidden_Sector_E0(255) As Byte

    Dim HiddeE0(255) As Byte

    ''' <summary>
    ''' Eight rows, one per slot, each with three integer columns, since both bounds are inclusive.
    ''' </summary>
    Friend Hidden_Sector(7, 2) As Integer

    Dim SMC_GAME_CODE(7, 3) As Byte         'ゲームコード格納エリア


    ''' <summary>
    ''' Per-slot flag that Form1_Load resets to False for all eight slots.
    ''' </summary>
    Friend ROM_SET(7) As Boolean               'ロム設定フラグ

    ''' <summary>
    ''' Typed as Object so each element can hold the Byte array of its slot; the drop handlers
    ''' assign it after 読込 returns.
    ''' </summary>
    Dim SMC_ROM_FILE(7) As Object


    ''' <summary>
    ''' These control arrays start empty and are filled in Form1_Load, so any use of them must come
    ''' after the form has loaded.
    ''' </summary>
    Dim TB_ROMFILE_NAME(7) As TextBox
    Friend TextBox_bitmap(7) As TextBox

    Dim Label_TITLE(7) As Label
    Dim Label_MODE(7) As Label
    Dim Label_ROMSIZE(7) As Label
    Dim Label_SRAMSIZE(7) As Label
    Dim Button_クリア(7) As Button

    Dim CRC判定(4) As Boolean

    Dim メニュー保存 As Boolean = False

    Dim Hideen_MODE(7) As Integer
    Dim Hideen_F_SIZE(7) As Integer
    Dim Hideen_B_SIZE(7) As Integer


    Public Sub New()

        InitializeComponent()

    End Sub


    ''' <summary>
    ''' Runs once when the form loads; the duplicate-process check comes first so that a second copy
    ''' closes before it loads firmware or touches the USB device.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Counts the processes that share this executable's process name; any count above one
        ' means another copy is already running.
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            MessageBox.Show(Me, "多重起動はできません。",
                            "SFメモリ書換", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
            Exit Sub
        End If

        TB_ROMFILE_NAME(0) = TextBox_index0
        TB_ROMFILE_NAME(1) = TextBox_index1
        TB_ROMFILE_NAME(2) = TextBox_index2
        TB_ROMFILE_NAME(3) = TextBox_index3
        TB_ROMFILE_NAME(4) = TextBox_index4
        TB_ROMFILE_NAME(5) = TextBox_index5
        TB_ROMFILE_NAME(6) = TextBox_index6
        TB_ROMFILE_NAME(7) = TextBox_index7

        ' Only indices 1 to 7 are filled here, so TextBox_bitmap(0) stays Nothing after load.
        TextBox_bitmap(1) = TextBox_bitmap1
        TextBox_bitmap(2) = TextBox_bitmap2
        TextBox_bitmap(3) = TextBox_bitmap3
        TextBox_bitmap(4) = TextBox_bitmap4
        TextBox_bitmap(5) = TextBox_bitmap5
        TextBox_bitmap(6) = TextBox_bitmap6
        TextBox_bitmap(7) = TextBox_bitmap7

        Label_TITLE(0) = Label_TITLE0
        Label_TITLE(1) = Label_TITLE1
        Label_TITLE(2) = Label_TITLE2
        Label_TITLE(3) = Label_TITLE3
        Label_TITLE(4) = Label_TITLE4
        Label_TITLE(5) = Label_TITLE5
        Label_TITLE(6) = Label_TITLE6
        Label_TITLE(7) = Label_TITLE7

        Label_MODE(0) = Label_MODE0
        Label_MODE(1) = Label_MODE1
        Label_MODE(2) = Label_MODE2
        Label_MODE(3) = Label_MODE3
        Label_MODE(4) = Label_MODE4
        Label_MODE(5) = Label_MODE5
        Label_MODE(6) = Label_MODE6
        Label_MODE(7) = Label_MODE7

        Label_ROMSIZE(0) = Label_ROMSIZE0
        Label_ROMSIZE(1) = Label_ROMSIZE1
        Label_ROMSIZE(2) = Label_ROMSIZE2
        Label_ROMSIZE(3) = Label_ROMSIZE3
        Label_ROMSIZE(4) = Label_ROMSIZE4
        Label_ROMSIZE(5) = Label_ROMSIZE5
        Label_ROMSIZE(6) = Label_ROMSIZE6
        Label_ROMSIZE(7) = Label_ROMSIZE7

        Label_SRAMSIZE(0) = Label_SRAMSIZE0
        Label_SRAMSIZE(1) = Label_SRAMSIZE1
        Label_SRAMSIZE(2) = Label_SRAMSIZE2
        Label_SRAMSIZE(3) = Label_SRAMSIZE3
        Label_SRAMSIZE(4) = Label_SRAMSIZE4
        Label_SRAMSIZE(5) = Label_SRAMSIZE5
        Label_SRAMSIZE(6) = Label_SRAMSIZE6
        Label_SRAMSIZE(7) = Label_SRAMSIZE7

        ROM_SET(0) = False      'ロムフラグ初期化
        ROM_SET(1) = False      'ロムフラグ初期化
        ROM_SET(2) = False      'ロムフラグ初期化
        ROM_SET(3) = False      'ロムフラグ初期化
        ROM_SET(4) = False      'ロムフラグ初期化
        ROM_SET(5) = False      'ロムフラグ初期化
        ROM_SET(6) = False      'ロムフラグ初期化
        ROM_SET(7) = False      'ロムフラグ初期化

        Button_クリア(0) = Button_クリア0
        Button_クリア(1) = Button_クリア1
        Button_クリア(2) = Button_クリア2
        Button_クリア(3) = Button_クリア3
        Button_クリア(4) = Button_クリア4
        Button_クリア(5) = Button_クリア5
        Button_クリア(6) = Button_クリア6
        Button_クリア(7) = Button_クリア7

        Dim iScreenSize As Rectangle = Screen.PrimaryScreen.WorkingArea

        ' The form opens 590 wide and 560 tall. Min and max widths are both 590, so the user can
        ' only change the height, and the height can range from 400 up to the working-area height
        ' of the primary screen.
        Me.Size = New System.Drawing.Size(590, 560)
        Me.MinimumSize = New System.Drawing.Size(590, 400)
        Me.MaximumSize = New System.Drawing.Size(590, iScreenSize.Height)


        SFM_CHR_BITMAP = My.Resources.SFメモリ_BS_フォント

        表示１６進文字列テーブル初期設定()

        表示文字列テーブル初期設定()

        カメレオンＵＳＢファームウエア読込()

        ' If the connection flag is already 1 at load, the device is closed and then opened again
        ' through the same handlers the menu items use.
        If オープンＳＷ = &H1 Then
            カメレオン切断_Click(sender, e)
            カメレオン接続_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' Closes the USB handle only when the flag says it is open, then clears the flag; the return
    ''' code of DLL_USB_CLOSE is not checked here.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If オープンＳＷ = &H1 Then
            DLL_USB_CLOSE(CUSB_HANDLE)
            オープンＳＷ = &H0
        End If

    End Sub


    ''' <summary>
    ''' ReDim Preserve makes the copy exactly 4097 bytes. A longer resource is cut off, and a
    ''' shorter one is padded with zero bytes.
    ''' </summary>
    Private Sub カメレオンＵＳＢファームウエア読込()

        Dim abin() As Byte
        abin = My.Resources.GPFWF128

        ReDim Preserve abin(4096)

        fw_bin = abin

    End Sub


    ''' <summary>
    ''' DoEvents lets the "connecting" message paint before DLL_USB_INIT blocks the UI thread.
    ''' </summary>
    Private Sub カメレオン接続_Click(sender As Object, e As EventArgs) Handles PIC32接続ToolStripMenuItem.Click

        LIST_MSG("カメレオンＵＳＢ接続中・・・少々お待ちください。")

        Application.DoEvents()

        '-------------------------------------------------------------
        'USB初期設定
        '-------------------------------------------------------------
        Dim cmdbuf(16) As Byte
        Dim cmdsec As String

        ' Takes the current minutes and seconds as four digit characters; each one becomes a byte
        ' from 0 to 9. For example, at 14:07:35 the string is "0735", so the buffer starts 0, 7,
        ' 3, 5 and byte 4 is 0.
        cmdsec = Format(Now, "mmss")

        cmdbuf(0) = CByte(Mid(cmdsec, 1, 1))
        cmdbuf(1) = CByte(Mid(cmdsec, 2, 1))
        cmdbuf(2) = CByte(Mid(cmdsec, 3, 1))
        cmdbuf(3) = CByte(Mid(cmdsec, 4, 1))
        cmdbuf(4) = &H0

        ' The handle is reset to 0 before the call and passed into DLL_USB_INIT together with the
        ' firmware image and command buffer.
        CUSB_HANDLE = 0         'XROM&SRAMカートリッジ読込みライタ用USBポートオープンハンドルID0
        Dim DLL_ERR As Integer
        DLL_ERR = DLL_USB_INIT(CUSB_HANDLE, fw_bin, cmdbuf)

        ' Removes the newest ListView1 entry before the outcome message is written. This needs at
        ' least one item, because on an empty list ix would be -1.
        Dim ix As Integer = ListView1.Items.Count - 1

        ListView1.Items.Remove(ListView1.Items.Item(ix))


        ' Only a return code of 0 sets the flag and enables the controls; any other value leaves
        ' them as they were. カメレオン初期設定 below runs in both cases.
        If DLL_ERR = &H0 Then

            オープンＳＷ = &H1         '1=オープンOK

            LIST_MSG("カメレオンＵＳＢ吸い出し機を使用出来ます。")

            PIC32接続ToolStripMenuItem.Enabled = False
            PIC32切断ToolStripMenuItem.Enabled = True

            GroupBox_書き換え.Enabled = True
            GroupBox_ROMSRAM.Enabled = True
            オプションToolStripMenuItem.Enabled = True
            カセット認識テストToolStripMenuItem.Enabled = True

        Else

            LIST_MSG("カメレオンＵＳＢ吸い出し機を使用出来ません。")

        End If

        LIST_MSG("")

        カメレオン初期設定()

    End Sub


    ''' <summary>
    ''' If the flag is 0 the handler reports failure and returns without calling the DLL. Otherwise,
    ''' a return code of 0 from DLL_USB_CLOSE reverses every enable that connect set, and any other
    ''' code leaves the flag at 1.
    ''' </summary>
    Private Sub カメレオン切断_Click(sender As Object, e As EventArgs) Handles PIC32切断ToolStripMenuItem.Click

        If オープンＳＷ = &H0 Then

            LIST_MSG("カメレオンＵＳＢ吸い出し機を終了出来ません。")
            LIST_MSG("")
            Exit Sub

        End If

        Dim DLL_ERR As Integer
        DLL_ERR = DLL_USB_CLOSE(CUSB_HANDLE)

        If DLL_ERR = &H0 Then

            オープンＳＷ = &H0     '0=クローズデバイス

            LIST_MSG("カメレオンＵＳＢ吸い出し機を終了しました。")

            PIC32接続ToolStripMenuItem.Enabled = True
            PIC32切断ToolStripMenuItem.Enabled = False

            GroupBox_書き換え.Enabled = False
            GroupBox_ROMSRAM.Enabled = False
            オプションToolStripMenuItem.Enabled = False
            カセット認識テストToolStripMenuItem.Enabled = False

            カセット交換ポート設定()

        Else

            LIST_MSG("カメレオンＵＳＢ吸い出し機を終了出来ません。")

        End If

        LIST_MSG("")

    End Sub


    Private Sub ログクリアToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ログクリアToolStripMenuItem1.Click

        ListView1.Items.Clear()

    End Sub

    ''' <summary>
    ''' Switches between the 590 and 910 widths while keeping the current height. The link text
    ''' decides the direction and is then swapped, so the text must match "&lt;&lt; 簡略表示" exactly
    ''' for the toggle to work.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Dim iScreenSize As Rectangle = Screen.PrimaryScreen.WorkingArea

        Dim iHeight As Integer

        iHeight = Me.Height

        If LinkLabel1.Text = "<< 簡略表示" Then
            Me.Size = New System.Drawing.Size(590, iHeight)
            Me.MinimumSize = New System.Drawing.Size(590, 400)
            Me.MaximumSize = New System.Drawing.Size(590, iScreenSize.Height)
            LinkLabel1.Text = "詳細表示 >>"
        Else
            Me.Size = New System.Drawing.Size(910, iHeight)
            Me.MinimumSize = New System.Drawing.Size(910, 400)
            Me.MaximumSize = New System.Drawing.Size(910, iScreenSize.Height)
            LinkLabel1.Text = "<< 簡略表示"
        End If

    End Sub


    ' TextBox1がDragDropイベントを受信した時に実行される
    Private Sub TextBox_DragDrop0(sender As Object, e As DragEventArgs) Handles TextBox_index0.DragDrop
        ' Only the first of the dropped paths is used. The extension test is exact-case, so
        ' ".smc", ".SMC", ".sfc" and ".SFC" pass and a mixed case such as ".Smc" is ignored
        ' without any message.
        Try
            'ファイル名の取得
            FILENAME(0) = CStr(e.Data.GetData(DataFormats.FileDrop)(0))

            '選択されたファイル拡張子が.smcなら次の処理
            If System.IO.Path.GetExtension(FILENAME(0)) = ".smc" _
                      Or System.IO.Path.GetExtension(FILENAME(0)) = ".SMC" _
                      Or System.IO.Path.GetExtension(FILENAME(0)) = ".sfc" _
                      Or System.IO.Path.GetExtension(FILENAME(0)) = ".SFC" Then
                SMC_ROM_FILE0 = CType(file_read(FILENAME(0), SMC_ROM_FILE0), Byte())
                ' SMC_ROM_FILE(0) points at the same array as SMC_ROM_FILE0; whenever one gets a
                ' new array, the other must be reassigned as well, as done here after 読込, which
                ' replaces the array when it strips a copier header.
                読込(SMC_ROM_FILE0, 0)
                SMC_ROM_FILE(0) = SMC_ROM_FILE0
            End If
        Catch ex As Exception
            ' Any exception, from reading the file or from 読込, ends in one generic message box;
            ' the slot's earlier data in SMC_ROM_FILE is then not replaced.
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
            Exit Try
        End Try

    End Sub
    ' TextBox1がDragDropイベントを受信した時に実行される
    Private Sub TextBox_DragDrop1(sender As Object, e As DragEventArgs) Handles TextBox_index1.DragDrop
        ' Same steps as slot 0, with FILENAME(1), SMC_ROM_FILE1 and SMC_ROM_FILE(1) kept in step
        ' with each other.
        Try
            'ファイル名の取得
            FILENAME(1) = CStr(e.Data.GetData(DataFormats.FileDrop)(0))

            '選択されたファイル拡張子が.smcなら次の処理
            If System.IO.Path.GetExtension(FILENAME(1)) = ".smc" _
                      Or System.IO.Path.GetExtension(FILENAME(1)) = ".SMC" _
                      Or System.IO.Path.GetExtension(FILENAME(1)) = ".sfc" _
                      Or System.IO.Path.GetExtension(FILENAME(1)) = ".SFC" Then
                SMC_ROM_FILE1 = CType(file_read(FILENAME(1), SMC_ROM_FILE1), Byte())
                読込(SMC_ROM_FILE1, 1)
                SMC_ROM_FILE(1) = SMC_ROM_FILE1
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
            Exit Try
        End Try


    End Sub
    ' TextBox1がDragDropイベントを受信した時に実行される
    Private Sub TextBox_DragDrop2(sender As Object, e As DragEventArgs) Handles TextBox_index2.DragDrop
        Try
            'ファイル名の取得
            FILENAME(2) = CStr(e.Data.GetData(DataFormats.FileDrop)(0))

            '選択されたファイル拡張子が.smcなら次の処理
            If System.IO.Path.GetExtension(FILENAME(2)) = ".smc" _
                      Or System.IO.Path.GetExtension(FILENAME(2)) = ".SMC" _
                      Or System.IO.Path.GetExtension(FILENAME(2)) = ".sfc" _
                      Or System.IO.Path.GetExtension(FILENAME(2)) = ".SFC" Then
                ' Slot 2 variant; file_read returns a new array, which must be stored back because
                ' the argument is passed ByVal.
                SMC_ROM_FILE2 = CType(file_read(FILENAME(2), SMC_ROM_FILE2), Byte())
                読込(SMC_ROM_FILE2, 2)
                SMC_ROM_FILE(2) = SMC_ROM_FILE2
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
            Exit Try
        End Try
    End Sub
    ' TextBox1がDragDropイベントを受信した時に実行される
    Private Sub TextBox_DragDrop3(sender As Object, e As DragEventArgs) Handles TextBox_index3.DragDrop
        Try
            'ファイル名の取得
            FILENAME(3) = CStr(e.Data.GetData(DataFormats.FileDrop)(0))

            '選択されたファイル拡張子が.smcなら次の処理
            If System.IO.Path.GetExtension(FILENAME(3)) = ".smc" _
                      Or System.IO.Path.GetExtension(FILENAME(3)) = ".SMC" _
                      Or System.IO.Path.GetExtension(FILENAME(3)) = ".sfc" _
                      Or System.IO.Path.GetExtension(FILENAME(3)) = ".SFC" Then
                SMC_ROM_FILE3 = CType(file_read(FILENAME(3), SMC_ROM_FILE3), Byte())
                読込(SMC_ROM_FILE3, 3)
                SMC_ROM_FILE(3) = SMC_ROM_FILE3
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
            Exit Try
        End Try
    End Sub
    ' TextBox1がDragDropイベントを受信した時に実行される
    Private Sub TextBox_DragDrop4(sender As Object, e As DragEventArgs) Handles TextBox_index4.DragDrop
        Try
            'ファイル名の取得
            FILENAME(4) = CStr(e.Data.GetData(DataFormats.FileDrop)(0))

            '選択されたファイル拡張子が.smcなら次の処理
            If System.IO.Path.GetExtension(FILENAME(4)) = ".smc" _
                      Or System.IO.Path.GetExtension(FILENAME(4)) = ".SMC" _
                      Or System.IO.Path.GetExtension(FILENAME(4)) = ".sfc" _
                      Or System.IO.Path.GetExtension(FILENAME(4)) = ".SFC" Then
                ' Slot 4 variant; the slot number passed to 読込 must match the array index used on
                ' the next lines.
                SMC_ROM_FILE4 = CType(file_read(FILENAME(4), SMC_ROM_FILE4), Byte())
                読込(SMC_ROM_FILE4, 4)
                SMC_ROM_FILE(4) = SMC_ROM_FILE4
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
            Exit Try
        End Try


    End Sub
    ' TextBox1がDragDropイベントを受信した時に実行される
    Private Sub TextBox_DragDrop5(sender As Object, e As DragEventArgs) Handles TextBox_index5.DragDrop
        Try
            'ファイル名の取得
            FILENAME(5) = CStr(e.Data.GetData(DataFormats.FileDrop)(0))

            '選択されたファイル拡張子が.smcなら次の処理
            If System.IO.Path.GetExtension(FILENAME(5)) = ".smc" _
                      Or System.IO.Path.GetExtension(FILENAME(5)) = ".SMC" _
                      Or System.IO.Path.GetExtension(FILENAME(5)) = ".sfc" _
                      Or System.IO.Path.GetExtension(FILENAME(5)) = ".SFC" Then
                SMC_ROM_FILE5 = CType(file_read(FILENAME(5), SMC_ROM_FILE5), Byte())
                読込(SMC_ROM_FILE5, 5)
                SMC_ROM_FILE(5) = SMC_ROM_FILE5
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
            Exit Try
        End Try

    End Sub
    ' TextBox1がDragDropイベントを受信した時に実行される
    Private Sub TextBox_DragDrop6(sender As Object, e As DragEventArgs) Handles TextBox_index6.DragDrop
        Try
            'ファイル名の取得
            FILENAME(6) = CStr(e.Data.GetData(DataFormats.FileDrop)(0))

            '選択されたファイル拡張子が.smcなら次の処理
            If System.IO.Path.GetExtension(FILENAME(6)) = ".smc" _
                      Or System.IO.Path.GetExtension(FILENAME(6)) = ".SMC" _
                      Or System.IO.Path.GetExtension(FILENAME(6)) = ".sfc" _
                      Or System.IO.Path.GetExtension(FILENAME(6)) = ".SFC" Then
                SMC_ROM_FILE6 = CType(file_read(FILENAME(6), SMC_ROM_FILE6), Byte())
                読込(SMC_ROM_FILE6, 6)
                SMC_ROM_FILE(6) = SMC_ROM_FILE6
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
            Exit Try
        End Try

    End Sub
    ' TextBox1がDragDropイベントを受信した時に実行される
    Private Sub TextBox_DragDrop7(sender As Object, e As DragEventArgs) Handles TextBox_index7.DragDrop
        Try
            'ファイル名の取得
            FILENAME(7) = CStr(e.Data.GetData(DataFormats.FileDrop)(0))

            '選択されたファイル拡張子が.smcなら次の処理
            If System.IO.Path.GetExtension(FILENAME(7)) = ".smc" _
                      Or System.IO.Path.GetExtension(FILENAME(7)) = ".SMC" _
                      Or System.IO.Path.GetExtension(FILENAME(7)) = ".sfc" _
                      Or System.IO.Path.GetExtension(FILENAME(7)) = ".SFC" Then
                ' Slot 7 variant, the highest index the eight-element arrays allow.
                SMC_ROM_FILE7 = CType(file_read(FILENAME(7), SMC_ROM_FILE7), Byte())
                読込(SMC_ROM_FILE7, 7)
                SMC_ROM_FILE(7) = SMC_ROM_FILE7
            End If
        Catch ex As Exception
            MsgBox("エラーが発生しました。現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
            Exit Try
        End Try
    End Sub

    ' TextBox1がDragEnterイベントを受信した時に実行される
    Public Sub TextBox_DragEnter(sender As Object, e As DragEventArgs) Handles _
        TextBox_index0.DragEnter, _
        TextBox_index1.DragEnter, _
        TextBox_index2.DragEnter, _
        TextBox_index3.DragEnter, _
        TextBox_index4.DragEnter, _
        TextBox_index5.DragEnter, _
        TextBox_index6.DragEnter, _
        TextBox_index7.DragEnter

        ' ドラッグされているデータがファイルかどうかを調べる　
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' The Copy effect is what allows the matching DragDrop event to fire; data without a
            ' file list keeps the default effect, so it cannot be dropped.
            e.Effect = DragDropEffects.Copy 'カーソルをCopyにする
        End If
    End Sub

    ''' <summary>
    ''' ROM_FILE is passed ByVal, so the ReDim builds a new array sized to the file and the caller's
    ''' array is left alone; the caller gets the new array back as Object and casts it. For example,
    ''' a 524,800-byte file gives upper bound 524,799, and an empty file gives an empty array.
    ''' </summary>
    Public Function file_read(ByVal FILE_NAME As String, ByVal ROM_FILE As Byte()) As Object

        Dim fstr = New IO.FileStream(FILE_NAME, IO.FileMode.Open, IO.FileAccess.Read)

        'バイナリデータ読込み
        ReDim ROM_FILE(fstr.Length - 1)
        Dim brLoad = New IO.BinaryReader(fstr)
        ' Asks for the whole file in a single Read call into the array sized just above.
        brLoad.Read(ROM_FILE, 0, ROM_FILE.Length)
        brLoad.Close()

        fstr.Close()
        file_read = ROM_FILE

    End Function

End Class
End Namespace

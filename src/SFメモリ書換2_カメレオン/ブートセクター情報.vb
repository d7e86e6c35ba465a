' Reads the cartridge's hidden sector RAM at &HC00000 when the form loads, then shows its header
' fields and up to eight mapping entries in a list. IO基本設定 and a successful デバイス読込 must come
' before 隠しセクター読込 fills the buffer that ReadData reads. カセット交換ポート設定 is called on both the failure
' path and the success path; if the read fails, the form closes.
Namespace SFメモリ書換2_カメレオン
Public Class ブートセクター情報

    Private Sub ブートセクター情報_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim i As Integer


        IO基本設定()

        If Not デバイス読込(&HC00000) Then '&HC00000:隠しセクタRAM(RAMアドレス)
            カセット交換ポート設定()
            Me.Close()
            Return
        End If


        '隠しセクター読み込み&変数に複製
        隠しセクター読込(&HC00000)   '隠しセクタRAM全領域読込


        カセット交換ポート設定()


        '出荷日時
        Dim 出荷日Y As String
        Dim 出荷日M As String
        Dim 出荷日D As String
        ' Each date and time byte is shown as two hex digits, so a byte of &H24 appears as "24"
        ' and &H5 as "05".
        Dim 出荷日 As String

        Dim 出荷時間H As String
        Dim 出荷時間N As String
        Dim 出荷時間S As String
        Dim 出荷時間 As String

        出荷日Y = Hex(ReadData(&H5)).PadLeft(2, "0")
        出荷日M = Hex(ReadData(&H7)).PadLeft(2, "0")
        出荷日D = Hex(ReadData(&H9)).PadLeft(2, "0")
        出荷日 = 出荷日Y + "/" + 出荷日M + "/" + 出荷日D

        出荷時間H = Hex(ReadData(&HB)).PadLeft(2, "0")
        出荷時間N = Hex(ReadData(&HD)).PadLeft(2, "0")
        出荷時間S = Hex(ReadData(&HF)).PadLeft(2, "0")
        出荷時間 = 出荷時間H + ":" + 出荷時間N + ":" + 出荷時間S


        Label_情報1.Text = Hex(ReadData(&H1)).PadLeft(2, "0")
        Label_情報2.Text = Hex(ReadData(&H3)).PadLeft(2, "0")

        Label_出荷日.Text = 出荷日
        Label_出荷時間.Text = 出荷時間


        Dim Bブロック数(7) As Integer
        Dim Fブロック数(7) As Integer
        Dim マッピング(7) As String
        Dim Fブロック開始位置(7) As Integer
        Dim Bブロック開始位置(7) As Integer

        For i = 0 To 7
            ' Entries are 8 bytes apart, and slot i's key byte is at 2+i*8 (slot 3 checks offset
            ' 26). A value of 0 or 255 skips the slot, so the listed slot numbers can have gaps.
            If Not ReadData(2 + i * 8) = 0 AndAlso Not ReadData(2 + i * 8) = 255 Then '無効データ(スロットキー)
                Dim 隠しセクタ(4) As Integer
                隠しセクタ = Hideen_MRS(i * 8)


                ' Codes 0 to 3 give 1, 4, 16 and 0 blocks; any other code leaves the count at 0.
                If 隠しセクタ(0) = &H0 Then
                    Bブロック数(i) = 1
                ElseIf 隠しセクタ(0) = &H1 Then
                    Bブロック数(i) = 4
                ElseIf 隠しセクタ(0) = &H2 Then
                    Bブロック数(i) = 16
                ElseIf 隠しセクタ(0) = &H3 Then
                    Bブロック数(i) = 0
                End If


                ' The count is stored minus one, so a raw value of 3 means 4 blocks.
                Fブロック数(i) = 隠しセクタ(1) + 1

                If 隠しセクタ(2) = 0 Then
                    マッピング(i) = "LoROM"
                Else
                    マッピング(i) = "HiROM"
                End If

                Fブロック開始位置(i) = 隠しセクタ(3)
                Bブロック開始位置(i) = 隠しセクタ(4)

                Dim rowcontents() As String = {i, Fブロック数(i), Fブロック開始位置(i), Bブロック数(i), Bブロック開始位置(i), マッピング(i)}
                ListView_ブートセクター.Items.Add(New System.Windows.Forms.ListViewItem(rowcontents))


            End If
        Next

    End Sub
End Class
End Namespace

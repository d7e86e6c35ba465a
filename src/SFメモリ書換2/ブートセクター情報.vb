' On load, reads the device at &HC00000 and its hidden sector, then shows header bytes and
' boot-sector entries. A failed device read restores the cassette port setting and closes the form
' at once. ReadData is read only after 隠しセクター読込 and カセット交換ポート設定 have run. Each of the eight 8-byte
' slots that is in use is decoded by Hideen_MRS and added as one list row.
Imports System.Runtime.InteropServices.Marshal

Namespace SFメモリ書換2
Public Class ブートセクター情報
    ':::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    ':   ブートセクター情報ロード
    ':::::::::::::::::::::::::::::::::::::::::::::::::::::::::
    Private Sub ブートセクター情報_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IO基本設定()                            'ＩＯの設定をする

        ' デバイスに接続
        Dim ret As Boolean
        ret = デバイス読込(&HC00000)
        If ret = False Then
            カセット交換ポート設定()
            Me.Close()
            Exit Sub
        End If

        隠しセクター読込(&HC00000)              '隠しセクタ配列から読み込む
        カセット交換ポート設定()

        '  隠しセクタ特別情報
        Dim cas_year As String = Hex(ReadData(5)).PadLeft(2, "0"c)
        Dim cas_month As String = Hex(ReadData(7)).PadLeft(2, "0"c)
        Dim cas_day As String = Hex(ReadData(9)).PadLeft(2, "0"c)
        Dim kasset_bi As String = cas_year & "/" & cas_month & "/" & cas_day
        Dim cas_hour As String = Hex(ReadData(11)).PadLeft(2, "0"c)
        Dim cas_minites As String = Hex(ReadData(13)).PadLeft(2, "0"c)
        Dim cas_sec As String = Hex(ReadData(15)).PadLeft(2, "0"c)
        Dim kasset_jikan As String = cas_hour & ":" & cas_minites & ":" & cas_sec

        Label_情報1.Text = Hex(ReadData(1)).PadLeft(2, "0"c)
        Label_情報2.Text = Hex(ReadData(3)).PadLeft(2, "0"c)
        Label_出荷日.Text = kasset_bi
        Label_出荷時間.Text = kasset_jikan

        Dim Bblock_su(7) As Integer
        Dim Fblock_su(7) As Integer
        Dim rom_mode(7) As String
        Dim Fstart_p(7) As Integer
        Dim Bstart_p(7) As Integer

        'ブートセクターの情報を読み込む
        For i As Integer = 0 To 7
            ' Slot i starts at offset i*8, and a 0 or FF byte at its offset 2 marks it unused. For
            ' example, slot 3 checks offset 26.
            If ReadData(2 + (i * 8)) = &H0 Or ReadData(2 + (i * 8)) = &HFF Then
                'すべて0とFFは読み飛ばす
            Else
                Dim hou(4) As Integer
                hou = Hideen_MRS(i * 8)
                '容量(0:128Mb 1:512Mb 2:2Gb 3:容量制限無し)
                Select Case hou(0)

                    Case &H0
                        Bblock_su(i) = 1
                    Case &H1
                        Bblock_su(i) = 4
                    Case &H2
                        Bblock_su(i) = 16
                    Case &H3
                        Bblock_su(i) = 0
                End Select
                ' The stored value is one less than the count, so 0 shows as 1.
                Fblock_su(i) = hou(1) + 1
                rom_mode(i) = If(hou(2) = 0, "LoROM", "HiROM")
                Fstart_p(i) = hou(3)
                Bstart_p(i) = hou(4)

                '' LISTに表示
                Dim item() As String = {i, Fblock_su(i), Fstart_p(i), Bblock_su(i), Bstart_p(i), rom_mode(i)}
                Me.ListView_ブートセクター.Items.Add(New ListViewItem(item))
            End If
        Next
    End Sub
End Class
End Namespace

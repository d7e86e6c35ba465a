' On click, checks a hex byte and sends it with One_Command. It then switches the ports, writes an
' eight-byte command at address 32768 and reads 256 bytes. The ports are then restored, and the
' first 16 bytes are shown as one hex row in Form1's list.
Namespace SFメモリ書換2_カメレオン
Public Class SFメモリバンク設定


    Private Sub Button_設定_Click(sender As Object, e As EventArgs) Handles Button_設定.Click



        Dim BUF(64) As Byte, set_data As Integer


        ' The box takes at most two uppercase characters, so valid input gives 0 to 255; empty or
        ' non-hex text is refused with a message before anything is sent.
        If Not Integer.TryParse(TextBox_SFM_DATA.Text, Globalization.NumberStyles.HexNumber, Nothing, set_data) Then
            MsgBox("DATAを16進数で入力してください。", vbExclamation, "入力エラー")
            Exit Sub
        End If


        IO基本設定()
        ' This runs only after a successful parse, so set_data holds 0 to 255.
        One_Command(9216, set_data, 15, 7)


        ' ReDim without Preserve gives a fresh array of 256 bytes (0 to 255), sized for the read
        ' below.
        ReDim ReadData(255)
        Dim list_data(), list_data1() As String
        Dim DATA As Integer
        DATA = 254 : カメレオン入出力ポート設定(DATA) : カメレオン制御ポート設定(9) '制御ポート設定(0x9)

        アドレス設定(32768)
        BUF(0) = &H60 : BUF(1) = 0 : BUF(2) = &H4 : BUF(3) = 0 : BUF(4) = &H80 : BUF(5) = 0 : BUF(6) = &H9 : BUF(7) = 0
        カメレオンコマンド書込(BUF, 8)

        カメレオンデータ読取(ReadData, 256)
        ' This undoes the 254/9 port setup made before the read.
        DATA = 255 : カメレオン入出力ポート設定(DATA) : カメレオン制御ポート設定(15)

        ' Only bytes 0 to 15 are shown; each is padded to two digits, e.g. 10 becomes "0A".
        list_data = {Hex(ReadData(0)).PadLeft(2, "0"c) + " " + Hex(ReadData(1)).PadLeft(2, "0"c) + " " + Hex(ReadData(2)).PadLeft(2, "0"c) + " " + Hex(ReadData(3)).PadLeft(2, "0"c) + " " + _
            Hex(ReadData(4)).PadLeft(2, "0"c) + " " + Hex(ReadData(5)).PadLeft(2, "0"c) + " " + Hex(ReadData(6)).PadLeft(2, "0"c) + " " + Hex(ReadData(7)).PadLeft(2, "0"c) + " " + _
            Hex(ReadData(8)).PadLeft(2, "0"c) + " " + Hex(ReadData(9)).PadLeft(2, "0"c) + " " + Hex(ReadData(10)).PadLeft(2, "0"c) + " " + Hex(ReadData(11)).PadLeft(2, "0"c) + " " + _
            Hex(ReadData(12)).PadLeft(2, "0"c) + " " + Hex(ReadData(13)).PadLeft(2, "0"c) + " " + Hex(ReadData(14)).PadLeft(2, "0"c) + " " + Hex(ReadData(15)).PadLeft(2, "0"c)}

        Form1.ListView1.Items.Add(New ListViewItem(list_data))
        ' A blank row separates this result from the next one.
        list_data1 = {""}
        Form1.ListView1.Items.Add(New ListViewItem(list_data1))
        Form1.ListView1.EnsureVisible(Form1.ListView1.Items.Count - 1)


    End Sub


End Class
End Namespace

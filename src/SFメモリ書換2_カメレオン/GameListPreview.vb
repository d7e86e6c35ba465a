Namespace SFメモリ書換2_カメレオン
Public Class ゲームリストプレビュー

    Private Sub ゲームリストプレビュー_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' One row per slot that is set, in slot order, with the title the multi-menu lists: slot 0
        ' is the menu itself, the others the game-list titles typed on the main window.
        For i As Integer = 0 To 7
            If Form1.ROM_SET(i) = True Then
                Dim TITLE As String = If(i = 0, "マルチメニュー", Form1.TextBox_bitmap(i).Text)
                Dim rowcontents() As String = {i, TITLE, Form1.Hidden_Sector(i, 1), Form1.Hidden_Sector(i, 2)}
                ListView_プレビュー.Items.Add(New ListViewItem(rowcontents))
            End If
        Next

    End Sub
End Class
End Namespace

Namespace SFメモリ書換2_カメレオン
Public Class NPリスト

    Private Sub NPリスト_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The first resource line holds the column names and is skipped; each following line is
        ' one title, its tab-separated fields filling the columns in order.
        ListView_NPリスト.Items.Clear()
        Dim sr = New IO.StringReader(My.Resources.NP_TITLE)
        Dim s As String = sr.ReadLine()
        s = sr.ReadLine()
        While IsNothing(s) = False
            ListView_NPリスト.Items.Add(New ListViewItem(s.Split(vbTab)))
            s = sr.ReadLine()
        End While
        sr.Close()

    End Sub
End Class
End Namespace

''' <summary>
''' Checks connecting to and disconnecting from the reader, and the cassette recognition test,
''' through the main form's menus, enabled states and log. The outcome depends on the cassette file:
''' its size after connecting, whether its path can be opened, and whether its contents are an SF
''' Memory cassette or another kind.
''' </summary>
Public Class ReaderTests

    <Fact>
    Public Sub Connect_and_disconnect_follow_the_reader()
        Run(Sub()
                Connect()
                Assert.Contains("カメレオンＵＳＢ吸い出し機を使用出来ます。", Log())
                ' &H1000200 is 16 MiB of bus addresses plus 512 bytes of hidden sectors, the
                ' layout that CassetteBytes reads.
                Assert.Equal(&H1000200, New IO.FileInfo(Cassette).Length)
                Assert.True(Main.GroupBox_書き換え.Enabled)
                Assert.True(Main.オプションToolStripMenuItem.Enabled)
                Assert.False(Main.PIC32接続ToolStripMenuItem.Enabled)

                Main.PIC32切断ToolStripMenuItem.PerformClick()
                Assert.Contains("カメレオンＵＳＢ吸い出し機を終了しました。", Log())
                Assert.False(Main.GroupBox_書き換え.Enabled)
                Assert.False(Main.GroupBox_ROMSRAM.Enabled)
                Assert.True(Main.PIC32接続ToolStripMenuItem.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub A_reader_that_cannot_open_leaves_the_menus_disabled()
        Run(Sub()
                ' The cassette path points into a folder that does not exist, so the reader cannot
                ' open.
                Environment.SetEnvironmentVariable("CHAMELEON_CASSETTE", IO.Path.Combine(Folder, "missing", "cassette.bin"))
                Connect()
                Assert.Contains("カメレオンＵＳＢ吸い出し機を使用出来ません。", Log())
                Assert.False(Main.GroupBox_書き換え.Enabled)
                Assert.False(Main.オプションToolStripMenuItem.Enabled)
                Assert.True(Main.PIC32接続ToolStripMenuItem.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub The_recognition_test_knows_an_SF_Memory_cassette()
        Run(Sub()
                Connect()
                Main.カセット認識テストToolStripMenuItem.PerformClick()
                Assert.Contains("カセット認識ＯＫ", Log())

                OtherKind()
                ' Clearing the log makes DoesNotContain look only at the second run, on the
                ' zero-filled cassette.
                Main.ListView1.Items.Clear()
                Dim seen = Answer(AddressOf Main.カセット認識テストToolStripMenuItem.PerformClick, Yes)
                Assert.Equal("カセット認識エラー", seen.Single().Split(":"c)(0))
                Assert.DoesNotContain("カセット認識ＯＫ", Log())
            End Sub)
    End Sub

End Class

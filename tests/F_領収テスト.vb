''' <summary>
''' Checks that the receipt list opens the receipt and delivery note forms with the current row's
''' order ID, invoice number and addressee. It also checks that the list is disabled while the
''' receipt form is open and enabled after it closes. A row with an output date shows the printed
''' notice.
''' </summary>
Public Class F_領収テスト

    <Fact>
    Public Sub 領収書と納品書が選んだ行で開く()
        Using 日本 As New 日本語環境()
            新しいデータベース()
            SQL値("INSERT INTO 請求(受注ID,請求書番号,宛名,状況,領収日,領収書出力日) VALUES('A1','26A11','佐藤','領収','2026/12/10',NULL),('B2','26B22','山田','領収','2026/12/11','2026/12/12')")
            Dim f = 開く(Of F_領収)()
            Assert.Equal(2, f.DataGridView1.RowCount)

            ' With no row chosen yet, the current row is B2, the row whose receipt was already
            ' printed.
            f.領収書作成ToolStripMenuItem.PerformClick()
            Dim 領収書 = 開いている(Of F_領収書作成)()
            '出力済みの行では出力済みの表示が出る
            Assert.Equal("B2/26B22/山田/True", 領収書.Label1.Text & "/" & 領収書.TextBox2.Text & "/" & 領収書.TextBox1.Text & "/" & 領収書.Label5.Visible)
            Assert.False(f.Enabled)
            領収書.Close()
            Assert.True(f.Enabled)

            行を選ぶ(f.DataGridView1, 1)
            f.納品書作成ToolStripMenuItem.PerformClick()
            Dim 納品書 = 開いている(Of F_納品書作成)()
            Assert.Equal("A1/26A11/佐藤", 納品書.Label1.Text & "/" & 納品書.TextBox2.Text & "/" & 納品書.TextBox1.Text)
            納品書.Close()
            Assert.True(f.Enabled)
            f.Close()
        End Using
    End Sub
End Class

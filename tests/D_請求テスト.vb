Public Class D_請求テスト

    <Fact>
    Public Sub 請求を一覧し_削除し_CSVに出力する()
        新しいデータベース()
        SQL値("INSERT INTO 請求(受注ID,宛名,請求金額,領収書出力日) VALUES('A1','山田',1080,'2026/12/01'),('A2','佐藤',2160,'')")
        Dim f = 開く(Of D_請求)()
        Assert.Equal(2, f.DataGridView1.RowCount)

        f.DataGridView1.CurrentCell = f.DataGridView1(0, 1)
        Using m As New メッセージ応答()
            f.削除ToolStripMenuItem.PerformClick()
            Assert.Equal("請求情報削除|請求情報を削除しました。", m.表示.Last())
        End Using
        Assert.Equal(1, f.DataGridView1.RowCount)
        Assert.Equal("A1", SQL値("SELECT group_concat(受注ID) FROM 請求"))

        Dim csv As String = デスクトップ("【D_請求・領収】.csv")
        File.Delete(csv)
        Using m As New メッセージ応答()
            f.CSV出力ToolStripMenuItem.PerformClick()
        End Using
        Dim 行 = CSV行(csv)
        Assert.Equal(2, 行.Length)
        Assert.Equal("領収書出力日", 行(0).Split(","c).Last())
        Assert.Equal(行(0).Split(","c).Length, 行(1).Split(","c).Length)
        Assert.Equal("2026/12/01", 行(1).Split(","c).Last())
        f.Close()
    End Sub
End Class

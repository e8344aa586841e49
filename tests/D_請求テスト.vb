''' <summary>
''' Seeds two invoices, one whose addressee contains a comma and one with an empty 領収書出力日, then
''' exports the list to CSV and checks the header, the quoting and the last fields.
''' </summary>
Public Class D_請求テスト

    <Fact>
    Public Sub 請求を一覧し_CSVに出力する()
        新しいデータベース()
        SQL値("INSERT INTO 請求(受注ID,宛名,請求金額,領収書出力日) VALUES('A1','山田,本店',1080,'2026/12/01'),('A2','佐藤',2160,'')")
        Dim f = 開く(Of D_請求)()
        Assert.Equal(2, f.DataGridView1.RowCount)

        Dim csv As String = デスクトップ("【D_請求・領収】.csv")
        File.Delete(csv)
        Using m As New メッセージ応答()
            f.CSV出力ToolStripMenuItem.PerformClick()
        End Using
        Dim 行 = CSV行(csv)
        Assert.Equal(3, 行.Length)
        Assert.Equal("領収書出力日", 行(0).Split(","c).Last())
        ' Row 2 is compared because splitting row 1 at every comma would also split the quoted
        ' 山田,本店.
        Assert.Equal(行(0).Split(","c).Length, 行(2).Split(","c).Length)
        Assert.Equal("2026/12/01", 行(1).Split(","c).Last())
        Assert.Contains(",""山田,本店"",", 行(1)) 'カンマを含む値は " で囲む
        f.Close()
    End Sub
End Class

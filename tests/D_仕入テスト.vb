''' <summary>
''' Seeds two purchases, one with 破棄 2 and one with a NULL 破棄, then exports the D_仕入 list to CSV and
''' checks that the header ends with 破棄 and that the first data row carries 2 in that field.
''' </summary>
Public Class D_仕入テスト

    <Fact>
    Public Sub 仕入を一覧し_CSVに出力する()
        新しいデータベース()
        SQL値("INSERT INTO 仕入(品目ID,仕入日,仕入額,数量,残数,仕入先,破棄) VALUES(1,'2026/12/01',500,10,8,'問屋',2),(2,'2026/12/02',300,5,5,'商店',NULL)")
        Dim f = 開く(Of D_仕入)()
        Assert.Equal(2, f.DataGridView1.RowCount)

        Dim csv As String = デスクトップ("【D_仕入】.csv")
        File.Delete(csv)
        Using m As New メッセージ応答()
            f.CSV出力ToolStripMenuItem.PerformClick()
        End Using
        Dim 行 = CSV行(csv)
        Assert.Equal(3, 行.Length)
        Assert.Equal("破棄", 行(0).Split(","c).Last())
        Assert.Equal(行(0).Split(","c).Length, 行(1).Split(","c).Length)
        Assert.Equal("2", 行(1).Split(","c).Last())
        f.Close()
    End Sub
End Class

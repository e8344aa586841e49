''' <summary>
''' Tests the item master in several ways. Items are registered with and without stock tracking, and
''' edited with an empty stock kept blank. Search runs by item and by management ID, with bracket
''' and star taken literally, and the filtered list is exported to CSV. A management ID is picked
''' from the selection form for three caller forms. Each caller is disabled while the picker is open
''' and receives the chosen ID when it closes.
''' </summary>
Public Class M_品目テスト

    <Fact>
    Public Sub 品目を在庫管理ありとなしで新規登録する()
        新しいデータベース()
        Dim f = 開く(Of M_品目)()
        ' The first pass registers tracked 茶碗, and the second registers untracked 送料 under the
        ' same ID A01.
        For Each 管理しない In {False, True}
            f.新規登録ToolStripMenuItem.PerformClick()
            Dim n = 開いている(Of M_品目_新規登録)()
            Assert.False(f.Enabled)
            n.TextBox1.Text = "A01"
            n.TextBox2.Text = If(管理しない, "送料", "茶碗")
            n.TextBox3.Text = "1200"
            n.CheckBox1.Checked = 管理しない
            ' Two OK replies are queued in order; any further message box is also answered OK by
            ' default.
            Using m As New メッセージ応答(DialogResult.OK, DialogResult.OK)
                n.Button1.PerformClick()
                Assert.Equal("品目登録|登録が完了しました。", m.表示.Last())
            End Using
            Assert.True(f.Enabled)
        Next
        ' A tracked item starts with stock 0 and order count 0.
        Assert.Equal("A01|1200|0|0", SQL値("SELECT 管理ID||'|'||単価||'|'||在庫数||'|'||発注数 FROM 品目 WHERE 品目 = '茶碗'"))
        ' An untracked item is stored with a NULL stock.
        Assert.True(SQL値("SELECT 在庫数 FROM 品目 WHERE 品目 = '送料'") Is DBNull.Value)
        Assert.Equal(2, f.DataGridView1.RowCount)
        f.Close()
    End Sub

    <Fact>
    Public Sub 品目を編集し_在庫数の空欄は空欄のまま()
        新しいデータベース()
        SQL値("INSERT INTO 品目(管理ID,品目,単価,在庫数,発注数) VALUES('A01','茶碗',1200,'5',2),('B02','送料',500,NULL,0)")
        Dim f = 開く(Of M_品目)()
        For Each 行 In {0, 1}
            ' Column 1 of each row is made current, so each edit opens that row.
            f.DataGridView1.CurrentCell = f.DataGridView1(1, 行)
            f.編集ToolStripMenuItem.PerformClick()
            Dim e = 開いている(Of M_品目_編集)()
            ' Row 0 shows its stock 5, while row 1's NULL stock shows as an empty box.
            Assert.Equal(If(行 = 0, "5", ""), e.TextBox4.Text)
            e.TextBox2.Text &= "改"
            e.TextBox3.Text = "1500"
            Using m As New メッセージ応答(DialogResult.OK, DialogResult.OK)
                e.Button1.PerformClick()
                Assert.Equal("品目編集|更新が完了しました。", m.表示.Last())
            End Using
        Next
        Assert.Equal("A01|茶碗改|1500|5|2", SQL値("SELECT 管理ID||'|'||品目||'|'||単価||'|'||在庫数||'|'||発注数 FROM 品目 WHERE ID = 1"))
        Assert.Equal("送料改|1500|", SQL値("SELECT 品目||'|'||単価||'|'||IFNULL(在庫数,'') FROM 品目 WHERE ID = 2"))
        ' Saving the empty stock box writes NULL, not an empty string.
        Assert.Equal(0L, SQL値("SELECT COUNT(*) FROM 品目 WHERE 在庫数 = ''"))
        f.Close()
    End Sub

    <Fact>
    Public Sub 品目を検索し_CSVに出力する()
        新しいデータベース()
        SQL値("INSERT INTO 品目(管理ID,品目,単価,在庫数) VALUES('A01','茶碗',1200,'5'),('A02','湯呑',800,'3'),('B01','送料',500,NULL)")
        Dim f = 開く(Of M_品目)()
        f.TextBox1.Text = "湯"
        Assert.Equal(1, f.DataGridView1.RowCount)
        ' The bracket is literal, so 湯[ matches nothing.
        f.TextBox1.Text = "湯["   '[ や途中の * も文字として探す
        Assert.Equal(0, f.DataGridView1.RowCount)
        ' The star is literal, so A*1 matches nothing, while A0 matches both A01 and A02.
        f.TextBox2.Text = "A*1"
        Assert.Equal(0, f.DataGridView1.RowCount)
        f.TextBox2.Text = "A0"
        Assert.Equal(2, f.DataGridView1.RowCount)

        Dim csv As String = デスクトップ("【M_品目】.csv")
        File.Delete(csv)
        Using m As New メッセージ応答()
            f.CSV出力ToolStripMenuItem.PerformClick()
        End Using
        ' 発注数 was not inserted, yet it appears as 0 in the export.
        Assert.Equal({"id,管理ID,品目,単価,在庫数,発注数", "1,A01,茶碗,1200,5,0", "2,A02,湯呑,800,3,0"}, CSV行(csv))
        f.Close()
    End Sub

    <Fact>
    Public Sub 管理IDを選んで三つの呼び出し元に渡す()
        新しいデータベース()
        SQL値("INSERT INTO 管理番号(管理ID,分類名) VALUES('A01','陶器'),('B01','雑貨')")
        Dim 品目 = 開く(Of M_品目)()
        Dim 新規 = 開く(Of M_品目_新規登録)()
        Dim 仕入 = 開く(Of F_商品仕入)()
        ' Each pair is a caller form and the text box whose double click opens the picker and
        ' receives the chosen ID.
        For Each 先 In {New KeyValuePair(Of Form, TextBox)(品目, 品目.TextBox2),
                        New KeyValuePair(Of Form, TextBox)(新規, 新規.TextBox1),
                        New KeyValuePair(Of Form, TextBox)(仕入, 仕入.TextBox3)}
            ダブルクリック(先.Value)
            Dim p = 開いている(Of F_管理ID選択)()
            ' The picker is owned by the caller, which stays disabled until the picker closes.
            Assert.Same(先.Key, p.Owner)
            Assert.False(先.Key.Enabled)
            ' The filter 雑 leaves only B01 (雑貨), which Button1 returns.
            p.TextBox2.Text = "雑"
            p.Button1.PerformClick()
            ' DoEvents lets the close handling run, so the ID is written and the owner re-enabled.
            Application.DoEvents()
            Assert.Equal("B01", 先.Value.Text)
            Assert.True(先.Key.Enabled)
        Next
        品目.Close() : 新規.Close() : 仕入.Close()
    End Sub
End Class

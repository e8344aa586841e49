''' <summary>
''' Tests the F_商品仕入 form for one stock-managed item. It covers searching, registering and
''' processing orders, registering and topping up purchases, switching items, and discarding stock.
''' Each result is checked both in the database and on the form's labels and grids.
''' </summary>
Public Class F_商品仕入テスト

    ' 在庫管理する茶碗（ID 1）と、しない送料（一覧に出ない）
    Private Function 商品仕入を開く(在庫数 As String, 発注数 As Integer, Optional sql As String = "SELECT 1") As F_商品仕入
        新しいデータベース()
        ' The extra sql runs after both items are inserted and before the form opens; the default
        ' SELECT 1 changes nothing.
        SQL値("INSERT INTO 品目(管理ID,品目,単価,在庫数,発注数) VALUES('A01','茶碗',1200,@p0,@p1),('B01','送料',500,NULL,0)", 在庫数, 発注数)
        SQL値(sql)
        Return 開く(Of F_商品仕入)()
    End Function

    <Fact>
    Public Sub 発注登録で発注数が増える()
        Dim f = 商品仕入を開く("5", 1)
        Assert.Equal(1, f.DataGridView1.RowCount)
        '検索語の ' や [ も文字として探す
        Using m As New メッセージ応答()
            ' 検索語 would turn this text into 茶''碗[[]; the test expects a plain no-results message,
            ' not a filter error.
            f.TextBox1.Text = "茶'碗["
            f.Button1.PerformClick()
            Assert.Equal("受注検索|検索結果がありません。", m.表示.Single())
        End Using
        f.TextBox1.Text = "茶"
        f.Button1.PerformClick()
        Assert.Equal(1, f.DataGridView1.RowCount)
        f.発注登録ToolStripMenuItem.PerformClick()
        Dim h = 開いている(Of F_商品仕入_発注登録)()
        Assert.Equal("茶碗（発注数：1）", h.Label7.Text)
        h.TextBox1.Text = "300"
        h.NumericUpDown1.Value = 4
        h.ComboBox1.Text = "問屋"
        Using m As New メッセージ応答(DialogResult.OK, DialogResult.OK)
            h.Button1.PerformClick()
            Assert.Equal("発注登録|登録が完了しました。", m.表示.Last())
        End Using
        ' The 発注数 of 1 plus the 4 just ordered gives 5; the price is stored as a real number,
        ' hence 300.0.
        Assert.Equal(5L, SQL値("SELECT 発注数 FROM 品目 WHERE ID = 1"))
        Assert.Equal("1|300.0|4|問屋", SQL値("SELECT 品目ID||'|'||仕入額||'|'||数量||'|'||仕入先 FROM 発注"))
        Assert.Equal("5", f.Label12.Text)
        Assert.Equal(1, f.DataGridView3.RowCount)
        f.Close()
    End Sub

    <Fact>
    Public Sub 発注を仕入処理し_別の発注をキャンセルする()
        Dim f = 商品仕入を開く("5", 7, "INSERT INTO 発注(品目ID,発注日,仕入額,数量,仕入先) VALUES(1,'2026/11/01',300,4,'問屋'),(1,'2026/11/02',320,3,'商店')")
        Assert.Equal(2, f.DataGridView3.RowCount)

        ' Selects the first order row, which is the 4 units from 問屋.
        f.DataGridView3.CurrentCell = f.DataGridView3(2, 0)
        f.ToolStripTextBox1.Text = "20261201"
        Using m As New メッセージ応答(DialogResult.OK)
            f.上記の日付で仕入処理ToolStripMenuItem.PerformClick()
        End Using
        ' Processing adds the 4 to stock (5→9) and takes them off 発注数 (7→3). It records a purchase
        ' whose 残数 equals its 数量, leaving only the 商店 order.
        Assert.Equal("9|3", SQL値("SELECT 在庫数||'|'||発注数 FROM 品目 WHERE ID = 1"))
        Assert.Equal("1|2026/12/01|300.0|4|4|問屋", SQL値("SELECT 品目ID||'|'||仕入日||'|'||仕入額||'|'||数量||'|'||残数||'|'||仕入先 FROM 仕入"))
        Assert.Equal("商店", SQL値("SELECT group_concat(仕入先) FROM 発注"))
        Assert.Equal("9", f.Label11.Text)
        Assert.Equal(1, f.DataGridView2.RowCount)

        f.DataGridView3.CurrentCell = f.DataGridView3(2, 0)
        Using m As New メッセージ応答(DialogResult.OK, DialogResult.OK)
            f.発注キャンセルToolStripMenuItem.PerformClick()
            Assert.Equal("キャンセル処理|発注のキャンセル処理を実行しました。", m.表示.Last())
        End Using
        ' Cancelling the 3-unit 商店 order brings 発注数 to 0 without touching stock.
        Assert.Equal("9|0", SQL値("SELECT 在庫数||'|'||発注数 FROM 品目 WHERE ID = 1"))
        Assert.Equal(0L, SQL値("SELECT COUNT(*) FROM 発注"))
        f.Close()
    End Sub

    <Fact>
    Public Sub 仕入登録し_追加仕入で補充する()
        Dim f = 商品仕入を開く("5", 0)
        f.仕入ウインドウを開くToolStripMenuItem.PerformClick()
        Dim s = 開いている(Of F_商品仕入_仕入登録)()
        Assert.Equal("茶碗（在庫数：5）", s.Label7.Text)
        s.DateTimePicker1.Value = New Date(2026, 12, 1)
        s.TextBox1.Text = "300"
        s.NumericUpDown1.Value = 10
        s.ComboBox1.Text = "問屋"
        Using m As New メッセージ応答(DialogResult.OK, DialogResult.OK)
            s.Button1.PerformClick()
        End Using
        ' Purchasing 10 raises stock from 5 to 15.
        Assert.Equal("15", SQL値("SELECT 在庫数 FROM 品目 WHERE ID = 1"))
        Assert.Equal("1|2026/12/01|300.0|10|10|問屋", SQL値("SELECT 品目ID||'|'||仕入日||'|'||仕入額||'|'||数量||'|'||残数||'|'||仕入先 FROM 仕入"))
        Assert.Equal("15", f.Label11.Text)
        Assert.Equal(1, f.DataGridView2.RowCount)

        f.仕入追加ToolStripMenuItem.PerformClick()
        Dim a = 開いている(Of F_追加仕入)()
        ' The top-up form shows quantity 10, 残数 10, stock 15 and price 300 for the current
        ' purchase.
        Assert.Equal("10|10|15|300", a.Label9.Text & "|" & a.Label6.Text & "|" & a.Label12.Text & "|" & a.Label10.Text)
        a.NumericUpDown1.Value = 3
        a.TextBox3.Text = "280"
        a.TextBox2.Text = "商店"
        Using m As New メッセージ応答(DialogResult.OK, DialogResult.OK)
            a.Button1.PerformClick()
            Assert.Equal("追加仕入|追加仕入が完了しました。", m.表示.Last())
        End Using
        ' Topping up by 3 changes the same purchase row: 数量 and 残数 become 13, the price and
        ' supplier are replaced by 280 and 商店, and stock reaches 18.
        Assert.Equal("13|13|280.0|商店", SQL値("SELECT 数量||'|'||残数||'|'||仕入額||'|'||仕入先 FROM 仕入"))
        Assert.Equal("18", SQL値("SELECT 在庫数 FROM 品目 WHERE ID = 1"))
        Assert.Equal("18|1|13", f.Label11.Text & "|" & f.DataGridView2.RowCount & "|" & f.Label19.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub 品目を選び替えるとその品目の仕入と発注だけを一覧する()
        ' 湯呑 gets ID 3 because 送料 took ID 2. 茶碗 has one purchase and one order, while 湯呑 has
        ' purchases of 7 and 2 and no order.
        Dim f = 商品仕入を開く("5", 0, "INSERT INTO 品目(管理ID,品目,単価,在庫数) VALUES('A02','湯呑',800,'7');" &
            "INSERT INTO 仕入(品目ID,仕入日,仕入額,数量,残数) VALUES(1,'2026/12/01',300,5,5),(3,'2026/12/02',200,7,7),(3,'2026/12/03',200,2,2);" &
            "INSERT INTO 発注(品目ID,発注日,仕入額,数量) VALUES(1,'2026/12/04',300,4)")
        For Each 行 In {1, 0, 1}   '0 湯呑、1 茶碗
            f.DataGridView1.CurrentCell = f.DataGridView1(1, 行)
            Dim 一覧 = f.DataGridView2.RowCount & "|" & f.DataGridView3.RowCount & "|" & f.Label19.Text
            ' Switching back to 茶碗 must show 1|1 again, so each selection reloads the lists; 湯呑's
            ' Label19 is 2, not 7+2.
            Assert.Equal(If(行 = 1, "1|1|5", "2|0|2"), 一覧)
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub 破棄で在庫数と残数が減り_残数を超える数は断る()
        Dim f = 商品仕入を開く("8", 0, "INSERT INTO 仕入(品目ID,仕入日,仕入額,数量,残数,仕入先) VALUES(1,'2026/12/01',300,5,5,'問屋')")
        ' The discard quantity starts as the selected purchase's 残数, which is 5.
        Assert.Equal("5", f.ToolStripTextBox2.Text)

        f.ToolStripTextBox2.Text = "6"
        Using m As New メッセージ応答()
            f.上記の数量を破棄ToolStripMenuItem.PerformClick()
            Assert.StartsWith("仕入破棄|残数を超過しています。", m.表示.Last())
        End Using
        ' The refused request changes nothing: stock stays 8, 残数 stays 5, and 破棄 is still NULL.
        Assert.Equal("8|5|", SQL値("SELECT 在庫数||'|'||残数||'|'||IFNULL(破棄,'') FROM 品目, 仕入"))

        For Each 数 In {"2", "1"}
            f.ToolStripTextBox2.Text = 数
            Using m As New メッセージ応答()
                f.上記の数量を破棄ToolStripMenuItem.PerformClick()
                Assert.Equal("仕入破棄|仕入を破棄しました。", m.表示.Last())
            End Using
        Next
        ' Discarding 2 and then 1 takes 3 off both stock (8→5) and 残数 (5→2), and 破棄 adds up to 3.
        Assert.Equal("5|2|3", SQL値("SELECT 在庫数||'|'||残数||'|'||破棄 FROM 品目, 仕入 WHERE 品目.ID = 1"))
        f.Close()
    End Sub
End Class

'取引先・受注元・仕入先・管理番号の一覧と、そこから開く新規登録・編集
Public Class M_マスターテスト

    ' 一覧が Show() で開いた子フォーム
    Private Function 子(Of T As Form)() As T
        ' DoEvents lets the menu handler's Show finish so the child appears in OpenForms; Single
        ' fails if none or more than one is open.
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    ' 一覧の CSV 出力を行ごとに返す
    Private Function CSV出力(f As Form, 項目 As ToolStripMenuItem, ファイル名 As String) As String()
        ' The old file is deleted first, so the lines read back come only from this export.
        Dim csv As String = デスクトップ(ファイル名)
        File.Delete(csv)
        ' The responder closes the completion message the export raises.
        Using m As New メッセージ応答()
            項目.PerformClick()
        End Using
        Return CSV行(csv)
    End Function

    <Fact>
    Public Sub 取引先を登録し_編集し_検索し_CSVに出力する()
        新しいデータベース()
        SQL値("INSERT INTO 取引先(取引先名) VALUES('山田商店')")
        Dim f = 開く(Of M_取引先)()

        f.新規登録ToolStripMenuItem.PerformClick()
        Dim n = 子(Of M_取引先_新規登録)()
        Using m As New メッセージ応答()
            n.Button1.PerformClick()   '取引先名が空なので断る
            Assert.Equal("取引先登録|[ * ]印の項目は入力必須項目です。", m.表示.Last())
            ' COUNT(*) comes back from SQLite as a Long, so the expected value must be 1L; the
            ' count shows the refused entry was not saved.
            Assert.Equal(1L, SQL値("SELECT COUNT(*) FROM 取引先"))
            n.TextBox1.Text = "佐藤工業" : n.TextBox3.Text = "03-1234-5678" : n.TextBox7.Text = "月末締め,翌月払い"
            n.Button1.PerformClick()
            Assert.Equal("取引先登録|登録が完了しました。", m.表示.Last())
        End Using
        ' The list refreshes after registration, and the new client lands in row 1.
        Assert.Equal(2, f.DataGridView1.RowCount)
        Assert.Equal("佐藤工業", f.DataGridView1(1, 1).Value)

        ' Making row 1 current tells the edit menu which record to open.
        f.DataGridView1.CurrentCell = f.DataGridView1(0, 1)
        f.編集ToolStripMenuItem.PerformClick()
        Dim e = 子(Of M_取引先_編集)()
        Assert.Equal("佐藤工業", e.TextBox1.Text)
        e.TextBox1.Text = "佐藤興業"
        Using m As New メッセージ応答()
            e.Button1.PerformClick()
        End Using
        Assert.Equal("山田商店,佐藤興業", SQL値("SELECT group_concat(取引先名) FROM 取引先"))
        Assert.Equal("佐藤興業", f.DataGridView1(1, 1).Value)

        f.TextBox1.Text = "佐藤"
        ' Typing in the search box filters the grid at once, with no button press.
        Assert.Equal(1, f.DataGridView1.RowCount)
        ' The header comes first; the memo containing a comma is quoted, and the empty postcode
        ' and address stay as empty fields.
        Assert.Equal({"id,取引先,電話番号,郵便番号,住所,取引先メモ", "2,佐藤興業,03-1234-5678,,,""月末締め,翌月払い"""}, CSV出力(f, f.CSV出力ToolStripMenuItem, "【M_取引先】.csv"))
        f.Close()
    End Sub

    <Fact>
    Public Sub 受注元の率は数で入力し_N_パーセントで保存する()
        新しいデータベース()
        SQL値("INSERT INTO 受注元(受注元,仲介金率,仲介手数料,備考,委託金率,委託手数料) VALUES('店頭','0%',0,'','0%',0)")
        Dim f = 開く(Of M_受注元)()

        f.新規登録ToolStripMenuItem.PerformClick()
        Dim n = 子(Of M_受注元_新規登録)()
        n.TextBox1.Text = "オークション" : n.TextBox3.Text = "10" : n.TextBox4.Text = "100"   '委託は空欄
        Using m As New メッセージ応答()
            n.Button1.PerformClick()
        End Using
        ' Rates typed as bare numbers are saved with %, and the blank commission fields become 0%
        ' and 0.
        Assert.Equal("10%|100|0%|0", SQL値("SELECT 仲介金率||'|'||仲介手数料||'|'||委託金率||'|'||委託手数料 FROM 受注元 WHERE ID = 2"))
        Assert.Equal(2, f.DataGridView1.RowCount)

        f.DataGridView1.CurrentCell = f.DataGridView1(0, 1)
        f.編集ToolStripMenuItem.PerformClick()
        Dim e = 子(Of M_受注元_編集)()
        ' The edit form shows rates without the %: TextBox3 holds the brokerage rate, TextBox2 the
        ' commission rate and TextBox4 the brokerage fee.
        Assert.Equal({"オークション", "10", "0", "100"}, {e.TextBox1.Text, e.TextBox3.Text, e.TextBox2.Text, e.TextBox4.Text})
        e.TextBox2.Text = "20" : e.TextBox5.Text = "50" : e.TextBox7.Text = "月1回,振込"
        Using m As New メッセージ応答()
            e.Button1.PerformClick()
        End Using
        Assert.Equal("オークション|10%|100|20%|50", SQL値("SELECT 受注元||'|'||仲介金率||'|'||仲介手数料||'|'||委託金率||'|'||委託手数料 FROM 受注元 WHERE ID = 2"))
        ' Editing row 2 leaves row 1's commission rate unchanged.
        Assert.Equal("0%", SQL値("SELECT 委託金率 FROM 受注元 WHERE ID = 1"))

        f.TextBox1.Text = "オーク"
        Assert.Equal(1, f.DataGridView1.RowCount)
        Dim 行 = CSV出力(f, f.CSV出力ToolStripMenuItem, "【M_受注元】.csv")
        Assert.Equal({"id,受注元,仲介金率,仲介手数料,備考,委託金率,委託手数料", "2,オークション,10%,100,""月1回,振込"",20%,50"}, 行)
        f.Close()
    End Sub

    <Fact>
    Public Sub 仕入先を登録し_Show後に渡る行を編集し_検索し_CSVに出力する()
        新しいデータベース()
        SQL値("INSERT INTO 仕入先(仕入先名) VALUES('問屋')")
        Dim f = 開く(Of M_仕入先)()

        f.新規登録ToolStripMenuItem.PerformClick()
        Dim n = 子(Of M_仕入先_新規登録)()
        n.TextBox1.Text = "商店" : n.TextBox4.Text = "100-0001"
        Using m As New メッセージ応答()
            n.Button1.PerformClick()
        End Using
        Assert.Equal(2, f.DataGridView1.RowCount)

        f.DataGridView1.CurrentCell = f.DataGridView1(0, 1)
        f.編集ToolStripMenuItem.PerformClick()
        Dim e = 子(Of M_仕入先_編集)()
        Assert.Equal("商店", e.TextBox1.Text)
        e.TextBox5.Text = "東京都,千代田区"
        Using m As New メッセージ応答()
            e.Button1.PerformClick()
        End Using
        ' ifnull turns 問屋's missing address into empty text; the edited address is stored with its
        ' comma intact.
        Assert.Equal("問屋||商店|東京都,千代田区", SQL値("SELECT group_concat(仕入先名||'|'||ifnull(住所,''),'|') FROM 仕入先"))

        f.TextBox1.Text = "[商"   '[ も文字として探す
        ' The bracket is taken literally, and no name contains it, so nothing matches.
        Assert.Equal(0, f.DataGridView1.RowCount)
        f.TextBox1.Text = "商"
        Assert.Equal(1, f.DataGridView1.RowCount)
        ' The empty phone field and the empty trailing memo field are both kept.
        Assert.Equal({"id,仕入先名,電話番号,郵便番号,住所,仕入先メモ", "2,商店,,100-0001,""東京都,千代田区"","}, CSV出力(f, f.CSV出力ToolStripMenuItem, "【M_仕入先】.csv"))
        f.Close()
    End Sub

    <Fact>
    Public Sub 管理番号を登録し_編集し_検索し_CSVに出力する()
        新しいデータベース()
        SQL値("INSERT INTO 管理番号(管理ID,分類名) VALUES('A01','食器')")
        Dim f = 開く(Of M_管理番号)()

        f.新規登録ToolStripMenuItem.PerformClick()
        Dim n = 子(Of M_管理番号_新規登録)()
        n.TextBox1.Text = "B01" : n.TextBox5.Text = "家具,雑貨"
        Using m As New メッセージ応答()
            n.Button1.PerformClick()
        End Using
        Assert.Equal(2, f.DataGridView1.RowCount)

        f.DataGridView1.CurrentCell = f.DataGridView1(0, 1)
        f.編集ToolStripMenuItem.PerformClick()
        Dim e = 子(Of M_管理番号_編集)()
        Assert.Equal("B01", e.TextBox1.Text)
        e.TextBox1.Text = "B02"
        Using m As New メッセージ応答()
            e.Button1.PerformClick()
        End Using
        ' Editing the management ID changes that row in place rather than adding one.
        Assert.Equal("A01,B02", SQL値("SELECT group_concat(管理ID) FROM 管理番号"))

        f.TextBox1.Text = "家"
        ' 家 matches only B02's category name, so the search covers 分類名.
        Assert.Equal(1, f.DataGridView1.RowCount)
        Assert.Equal({"id,管理ID,分類名", "2,B02,""家具,雑貨"""}, CSV出力(f, f.CSV出力ToolStripMenuItem, "【M_管理番号】.csv"))
        f.Close()
    End Sub
End Class

''' <summary>
''' Walks the billing list through several steps. It filters by order source with the combo box,
''' searches by order ID and clears the search. It opens the invoice form for the selected row, and
''' the list stays disabled until that form closes. It marks rows delivered and then received, using
''' the dates typed in the two tool-strip boxes. The closing queries check what the menus wrote to
''' 受注 and 請求, and that both grids end empty.
''' </summary>
Public Class F_請求テスト

    <Fact>
    Public Sub 請求を受注元で一覧し_検索し_請求書作成_納品_領収する()
        Using 日本 As New 日本語環境()
            新しいデータベース()
            SQL値("INSERT INTO 受注元(受注元) VALUES('A店'),('B店')")
            SQL値("INSERT INTO 受注(受注ID,納品日) VALUES('A1','未納'),('B2','未納'),('C3','未納')")
            SQL値("INSERT INTO 受注明細(受注ID) VALUES('A1'),('B2'),('C3')")
            ' ステータス holds the order source name, so choosing B店 leaves only B2, while A店 matches
            ' A1 and C3.
            SQL値("INSERT INTO 請求(受注ID,取引先ID,請求書番号,支払い期限,宛名,ステータス) VALUES('A1','1','26A11','2026/02/01','佐藤','A店'),('B2','2','26B22','2026/03/01','山田','B店'),('C3','3','26C33','2026/04/01','鈴木','A店')")
            Dim f = 開く(Of F_請求)()
            Assert.Equal(3, f.DataGridView1.RowCount)
            f.ComboBox1.Text = "B店"
            Assert.Equal("1/B2", f.DataGridView1.RowCount & "/" & f.Label3.Text)
            f.ComboBox1.Text = ""
            f.TextBox3.Text = "A1"
            f.Button1.PerformClick()
            Assert.Equal("1/A1", f.DataGridView1.RowCount & "/" & f.Label3.Text)
            f.Button2.PerformClick()
            Assert.Equal(3, f.DataGridView1.RowCount)

            行を選ぶ(f.DataGridView1, 1)
            f.請求書の作成ToolStripMenuItem.PerformClick()
            Dim 請求書 = 開いている(Of F_請求書作成)()
            ' Row 1 is B2, so the invoice form receives its order ID, client ID, invoice number
            ' and addressee.
            Assert.Equal("B2/2/26B22/山田", 請求書.Label1.Text & "/" & 請求書.Label5.Text & "/" & 請求書.TextBox2.Text & "/" & 請求書.TextBox1.Text)
            Assert.False(f.Enabled)
            請求書.Close()
            Assert.True(f.Enabled)

            行を選ぶ(f.DataGridView1, 0)
            f.ToolStripTextBox1.Text = "20261201"
            f.ToolStripTextBox2.Text = "20261210"
            Using m As New メッセージ応答()
                f.上記の日付で納品ToolStripMenuItem.PerformClick()
                Assert.Equal("納品フォームへ追加|納品フォームへ追加しました。", m.表示.Last())
                '領収にした行は一覧から消え、選ばれている次の行とラベル・明細が合い、続けて領収にできる
                f.上記の日付で領収ToolStripMenuItem.PerformClick()
                ' After A1 is received it leaves the list, and B2 becomes current; the hidden
                ' label and the detail grid follow B2, so the next click acts on it.
                Assert.Equal("B2,C3/B2/B2/B2", 列の値(f.DataGridView1, "受注ID") & "/" & f.DataGridView1.CurrentRow.Cells("受注ID").Value & "/" & f.Label3.Text & "/" & 列の値(f.DataGridView2, "受注ID"))
                f.上記の日付で領収ToolStripMenuItem.PerformClick()
                Assert.Equal("領収フォームへ移動|領収フォームへ移動しました。", m.表示.Last())
                Assert.Equal("B2", SQL値("SELECT group_concat(受注ID) FROM 請求 WHERE 状況 = '領収' AND 受注ID <> 'A1'"))
                ' The third click receives C3, the last remaining row.
                f.上記の日付で領収ToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal("2026/12/01", SQL値("SELECT group_concat(納品日) FROM 受注 WHERE 納品日 <> '未納'"))
            ' Only A1 was delivered, so B2 and C3 have a NULL 納品日 in 請求 (shown empty by ifnull),
            ' and all three share the receipt date 2026/12/10.
            Assert.Equal("A1/2026/12/01/領収/2026/12/10;B2//領収/2026/12/10;C3//領収/2026/12/10", SQL値("SELECT group_concat(受注ID || '/' || ifnull(納品日, '') || '/' || 状況 || '/' || 領収日, ';') FROM 請求"))
            Assert.Equal("0/0", f.DataGridView1.RowCount & "/" & f.DataGridView2.RowCount)
            f.Close()
        End Using
    End Sub
End Class

''' <summary>
''' Checks the invoice form. It loads J2's details grouped by item and unit price. It refuses to
''' print and writes nothing while the addressee is blank. After a complete print it stores the
''' number, dates, addressee, honorific and output date in the billing row. The first page then
''' carries the bank, subtotal, tax, total and third item.
''' </summary>
Public Class F_請求書作成テスト

    <Fact>
    Public Sub 明細を読み_印刷で請求を記録し_請求書を1ページに印刷する()
        新しいデータベース()
        帳票を用意()
        SQL値("INSERT INTO 請求(受注ID) VALUES('J2')")
        SQL値("INSERT INTO 受注明細(受注ID,品目,単価,数量,小計金額,消費税額) VALUES('J2','茶碗',1000,2,2000,200),('J2','湯呑',500,1,500,50),('J2','茶碗',1200,1,1200,120)")

        ' F_請求 の 請求書の作成 と同じく、請求ID・受注ID・番号・日付・宛名・敬称を入れて開く
        Dim f As New F_請求書作成
        ' The billing row's ID is read back from the table, since the print updates the row with
        ' this ID.
        f.Label5.Text = CStr(SQL値("SELECT ID FROM 請求"))
        f.Label1.Text = "J2"
        f.TextBox2.Text = "B-001"
        f.DateTimePicker2.Value = #3/1/2026#
        f.DateTimePicker1.Value = #3/31/2026#
        f.TextBox1.Text = ""
        f.ComboBox1.Text = "様"
        f.Show()
        Application.DoEvents()
        Assert.Equal(3, f.DataGridView1.RowCount) '品目・単価ごと

        ' 宛名が空なら何も書かない
        Using m As New メッセージ応答()
            f.Button2.PerformClick()
            Assert.Equal("請求書作成|未入力項目があります。", m.表示.Single())
        End Using
        Assert.IsType(Of DBNull)(SQL値("SELECT 請求書出力日 FROM 請求"))

        Dim ページ As New List(Of String)
        AddHandler f.PrintDocument1.PrintPage, Sub(s, e) ページ.Add(String.Join("|", {"page", "請求書番号", "請求日", "支払期限", "敬称", "振込先", "小計", "消費税", "合計"}.Select(Function(n) 帳票値(f.PrintControl1, n))) & "|" &
                                                                 帳票値(f.PrintControl1, "Table4", "宛名") & "|" & 帳票値(f.PrintControl1, "Table1", "i3"))
        f.TextBox1.Text = "佐藤"
        f.TextBox3.Text = "○○銀行"
        Using m As New メッセージ応答(), p As New プレビュー応答()
            f.Button2.PerformClick()
            Assert.Empty(m.表示)
            Assert.Equal(1, p.閉じた数)
        End Using
        Assert.Equal("B-001|" & CStr(#3/1/2026#) & "|" & CStr(#3/31/2026#) & "|佐藤|様|" & CStr(Today),
                     SQL値("SELECT 請求書番号||'|'||請求日||'|'||支払い期限||'|'||宛名||'|'||敬称||'|'||請求書出力日 FROM 請求"))
        ' ¥3,700 is 2000+500+1200 and ¥370 is its tax. i3 is the separate 1200 茶碗 row, and Take(1)
        ' keeps only the first page's snapshot.
        Assert.Equal({"1/1|B-001|" & f.DateTimePicker2.Text & "|" & f.DateTimePicker1.Text & "|様|○○銀行|¥3,700|¥370|¥4,070|佐藤|茶碗"}, ページ.Take(1))
        f.Close()
    End Sub
End Class

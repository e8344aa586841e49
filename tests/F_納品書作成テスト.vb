Imports System.Drawing.Printing

Public Class F_納品書作成テスト

    ' F_領収 の 納品書作成 と同じく、受注ID・番号・宛名・敬称を入れて開く
    Private Function 開く納品書(受注ID As String) As F_納品書作成
        Dim f As New F_納品書作成
        f.Label1.Text = 受注ID
        f.TextBox2.Text = "N-001"
        f.TextBox1.Text = "山田商店"
        f.ComboBox1.Text = "御中"
        ' Show followed by DoEvents lets the form's Load run and fill the grid before the caller
        ' reads it.
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub 明細をまとめて読み_印刷で出力日を記録し_金額つき納品書を2ページに印刷する()
        新しいデータベース()
        帳票を用意()
        SQL値("INSERT INTO 受注(受注ID) VALUES('J1')")
        SQL値("INSERT INTO 請求(受注ID) VALUES('J1')")
        ' 同じ品目・単価の 2 行は 1 行にまとまる → 11 行
        SQL値("INSERT INTO 受注明細(受注ID,品目,単価,数量,小計金額,消費税額) VALUES('J1','茶碗',1000,1,1000,100),('J1','茶碗',1000,2,2000,200)")
        ' Ten distinct items 品2 to 品11 plus the merged 茶碗 row give 11 grid rows from 12 detail
        ' rows.
        For i As Integer = 2 To 11
            SQL値("INSERT INTO 受注明細(受注ID,品目,単価,数量,小計金額,消費税額) VALUES('J1',@p0,100,1,100,10)", "品" & i)
        Next
        Dim f = 開く納品書("J1")
        Assert.Equal(11, f.DataGridView1.RowCount)
        ' The two 茶碗 rows at 1000 merge into one: quantity 1+2=3, subtotal 1000+2000=3000, tax
        ' 100+200=300.
        Assert.Equal("茶碗|1000|3|3000|300", String.Join("|", Enumerable.Range(0, 5).Select(Function(c) CStr(f.DataGridView1.Item(c, 0).Value))))

        ' 番号が空なら何も書かない
        f.TextBox2.Text = ""
        Using m As New メッセージ応答()
            f.Button2.PerformClick()
            Assert.Equal("納品書作成|未入力項目があります。", m.表示.Single())
        End Using
        ' The click stops at the empty number, so the output date stays NULL.
        Assert.IsType(Of DBNull)(SQL値("SELECT 納品書出力日 FROM 受注"))

        ' 金額あり: ページごとに欄の値を控える
        Dim ページ As New List(Of String)
        ' Each PrintPage event appends one string with the page label, number, total and the first
        ' row's cells plus the second item, so the list records what each page held.
        AddHandler f.PrintDocument1.PrintPage, Sub(s, e) ページ.Add(String.Join("|", {"page", "納品書番号", "合計"}.Select(Function(n) 帳票値(f.PrintControl1, n))) & "|" &
                                                                 String.Join("|", {"i1", "p1", "q1", "a1", "t1", "i2"}.Select(Function(c) 帳票値(f.PrintControl1, "Table1", c))))
        f.TextBox2.Text = "N-001"
        Using m As New メッセージ応答(), p As New プレビュー応答()
            f.Button2.PerformClick()
            Assert.Empty(m.表示)
            Assert.Equal(1, p.閉じた数)
        End Using
        Assert.Equal(CStr(Today), SQL値("SELECT 納品書出力日 FROM 受注"))
        Assert.Equal(CStr(Today), SQL値("SELECT 納品書出力日 FROM 請求"))
        ' Total ¥4,400 is 3,300 for 茶碗 plus 10×110 for 品2 to 品11. Page 1 holds ten rows (茶碗, 品2 to
        ' 品10), so page 2 starts at 品11, with the number suffixed -02, a blank total and no second
        ' item.
        Assert.Equal({"1/2|N-001|¥4,400|茶碗|1,000|3|3,000|300|品2", "2/2|N-001-02||品11|100|1|100|10|"}, ページ)

        ' 金額なし (PrintDocument2, iv_nm.rpr): 10 行までは 1 ページ
        SQL値("DELETE FROM 受注明細 WHERE 品目 IN ('品10','品11')")
        ' Deleting 品10 and 品11 leaves nine merged rows, and reopening reloads the grid from the
        ' table.
        f.Close()
        f = 開く納品書("J1")
        Dim 数量 As New List(Of String)
        AddHandler f.PrintDocument2.PrintPage, Sub(s, e) 数量.Add(帳票値(f.PrintControl2, "page") & "|" & 帳票値(f.PrintControl2, "Table1", "q1") & "|" & 帳票値(f.PrintControl2, "Table1", "i9"))
        ' PreviewPrintController renders the pages in memory, so Print needs no printer and shows
        ' no dialog.
        f.PrintDocument2.PrintController = New PreviewPrintController()
        Using m As New メッセージ応答()
            f.PrintDocument2.Print()
            Assert.Empty(m.表示)
        End Using
        ' Nine rows fit on one page, so the only snapshot shows 1/1, the merged quantity 3 and 品9
        ' in the ninth row.
        Assert.Equal({"1/1|3|品9"}, 数量)
        f.Close()
    End Sub
End Class

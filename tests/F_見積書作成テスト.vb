''' <summary>
''' Checks that the quote form merges order Q1's detail rows by item and leaves out Q2's rows. It
''' also checks that printing is refused with a message while the addressee is blank. Once the
''' addressee is filled, one page is printed with the quote amount, subtotal and tax. The form gets
''' its ID, number, date and honorific before Show, so Load reads the matching details.
''' </summary>
Public Class F_見積書作成テスト

    <Fact>
    Public Sub 見積の明細を品目ごとにまとめ_未入力は断り_10行までは1ページに印刷する()
        新しいデータベース()
        帳票を用意()
        SQL値("INSERT INTO 受注明細(受注ID,品目,単価,数量,小計金額,消費税額) VALUES('Q1','茶碗',1000,2,2000,200),('Q1','湯呑',500,1,500,50),('Q1','茶碗',1000,3,3000,300),('Q2','皿',100,1,100,10)")
        ' F_仮受注 と同じく受注ID・見積NO・見積日・取引先・敬称を入れて開く
        Dim f As New F_見積書作成
        f.Label1.Text = "Q1"
        f.TextBox2.Text = "26112"
        f.DateTimePicker2.Value = New Date(2026, 5, 1)
        f.ComboBox1.Text = "様"
        f.Show()
        Application.DoEvents()
        Assert.Equal(2, f.DataGridView1.RowCount)
        ' The 茶碗 rows with quantities 2 and 3 merge into quantity 5 and subtotal 5000.
        Assert.Equal("茶碗|5|5000", String.Join("|", f.DataGridView1.Item(0, 0).Value, f.DataGridView1.Item(2, 0).Value, f.DataGridView1.Item(3, 0).Value))

        Using m As New メッセージ応答(), p As New プレビュー応答()
            f.Button2.PerformClick()   '宛名が空
            Assert.Equal("見積書作成|未入力項目があります。", m.表示.Single())
            f.TextBox1.Text = "山田商店"
            f.Button2.PerformClick()
            Assert.Equal(1, p.閉じた数)
            Assert.Equal(1, m.表示.Count)
        End Using
        Dim pc = f.PrintControl1
        ' ¥6,050 is the subtotal 2000+500+3000=5,500 plus tax 200+50+300=550.
        Assert.Equal("1/1|26112|山田商店|様|¥6,050-|¥5,500|¥550", String.Join("|", 帳票値(pc, "page"), 帳票値(pc, "見積書番号"), 帳票値(pc, "Table4", "宛名"), 帳票値(pc, "敬称"), 帳票値(pc, "見積金額"), 帳票値(pc, "小計"), 帳票値(pc, "消費税")))
        Assert.Equal("茶碗|1,000|5|5,000|500|湯呑", String.Join("|", 帳票値(pc, "Table1", "i1"), 帳票値(pc, "Table1", "p1"), 帳票値(pc, "Table1", "q1"), 帳票値(pc, "Table1", "a1"), 帳票値(pc, "Table1", "t1"), 帳票値(pc, "Table1", "i2")))
        ' Only two merged rows exist, so the third row's item cell was never filled.
        Assert.Null(帳票値(pc, "Table1", "i3"))
        f.Close()
    End Sub
End Class

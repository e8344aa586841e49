''' <summary>
''' Prints a 12-line order sheet and checks that it splits into two pages. The page number, sheet
''' number, first cells and total are captured for each page, and a missing sheet number must block
''' printing.
''' </summary>
Public Class F_受注書作成テスト

    <Fact>
    Public Sub 受注の明細が11行以上なら2ページ目に続きを印刷する()
        新しいデータベース()
        帳票を用意()
        For i As Integer = 1 To 12
            ' Each line is 100 plus 10 tax, so the twelve lines give a total of ¥1,320.
            SQL値("INSERT INTO 受注明細(受注ID,品目,単価,数量,小計金額,消費税額) VALUES('R1',@p0,100,1,100,10)", "品" & i.ToString("00"))
        Next
        ' F_受注 と同じく受注ID・受注書番号・受注日・取引先・敬称を入れて開く
        Dim f As New F_受注書作成
        f.Label1.Text = "R1"
        f.DateTimePicker2.Value = New Date(2026, 5, 1)
        f.TextBox1.Text = "佐藤"
        f.ComboBox1.Text = "様"
        f.Show()
        Application.DoEvents()
        Assert.Equal(12, f.DataGridView1.RowCount)

        Dim ページ As New List(Of String)
        AddHandler f.PrintDocument1.PrintPage,
            Sub(s, e) ページ.Add(String.Join("|", 帳票値(f.PrintControl1, "page"), 帳票値(f.PrintControl1, "受注書番号"), 帳票値(f.PrintControl1, "Table1", "i1"), 帳票値(f.PrintControl1, "Table1", "i3"), 帳票値(f.PrintControl1, "合計")))
        Using m As New メッセージ応答(), p As New プレビュー応答()
            f.Button2.PerformClick()   '受注書番号が空
            Assert.Equal("受注書作成|未入力項目があります。", m.表示.Single())
            Assert.Empty(ページ)
            f.TextBox2.Text = "2612"
            f.Button2.PerformClick()
            Assert.Equal(1, p.閉じた数)
        End Using
        ' Page 2 holds only 品11 and 品12, so i3 is blank; the page's number gains -02, and 合計
        ' prints only on page 1.
        Assert.Equal({"1/2|2612|品01|品03|¥1,320", "2/2|2612-02|品11||"}, ページ)
        f.Close()
    End Sub
End Class

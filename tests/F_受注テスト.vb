Public Class F_受注テスト

    <Fact>
    Public Sub 新規受注を登録し_最終行を削除して戻し_確定する()
        受注マスター()
        Dim 一覧 = 開く(Of F_受注)()
        一覧.新規受注登録ToolStripMenuItem.PerformClick()
        Dim f = 開いている(Of F_受注登録)()
        Using m As New メッセージ応答()
            f.Button4.PerformClick()
            Assert.Equal("受注明細登録|未入力の項目があります。", m.表示.Last())
            取引先と受注元(f)
            Assert.Equal("山田商店/A店/10%", f.TextBox2.Text & "/" & f.TextBox5.Text & "/" & f.Label19.Text)

            ダブルクリック(f.TextBox3)
            選んで決定(開いている(Of F_受注登録_品目選択)(), 0)
            '仲介金は税込単価の10%。外税にして内税に戻すと、税率8%分を足して除いた元の額になる
            Assert.Equal("部品/1000/108", f.TextBox3.Text & "/" & f.TextBox7.Text & "/" & f.TextBox10.Text)
            f.CheckBox2.Checked = False
            f.CheckBox2.Checked = True
            Assert.Equal("108", f.TextBox10.Text)
            f.Button4.PerformClick()
            Assert.Equal("受注明細登録|在庫管理している品目は仕入額を一覧から選択してください。", m.表示.Last())
            ダブルクリック(f.TextBox1)
            選んで決定(開いている(Of F_受注登録_仕入額選択)(), 0)
            f.NumericUpDown1.Value = 3
            f.Button4.PerformClick()
            Assert.Equal("7/7", 在庫と残数())

            明細登録(f, 2)
            Assert.Equal("5/5", 在庫と残数())
            行を選ぶ(f.DataGridView1, 1)
            f.削除ToolStripMenuItem.PerformClick()
            Assert.Equal("受注明細削除|受注明細を削除しました。", m.表示.Last())
            Assert.Equal("7/7", 在庫と残数())

            f.Button5.PerformClick()
        End Using
        Assert.Equal("3000/240/1800/324/A店/1/1/1", SQL値("SELECT 合計金額 || '/' || 合計消費税 || '/' || CAST(合計仕入額 AS INT) || '/' || 合計仲介金 || '/' || ステータス || '/' || 見積flg || '/' || 取引先ID || '/' || 受注元ID FROM 受注 WHERE 受注ID = CAST(ID AS TEXT)"))
        Assert.Equal(1, 一覧.DataGridView1.RowCount)
        Assert.True(一覧.Enabled)
        一覧.Close()
    End Sub
End Class

''' <summary>
''' Takes a quotation from entry to conversion. It registers lines of 3 and 2, deletes one, adds
''' one, and checks stock after each step. It then saves, cancels one saved line through F_受注キャンセル,
''' and converts the rest into an order dated 2026/12/01.
''' </summary>
Public Class F_仮受注テスト

    <Fact>
    Public Sub 見積を登録し_明細を一つ取り消し_上記の日付で受注にする()
        受注マスター()
        Dim 一覧 = 開く(Of F_仮受注)()
        一覧.新規受注登録ToolStripMenuItem.PerformClick()
        Dim f = 開いている(Of F_仮受注登録)()
        Using m As New メッセージ応答()
            取引先と受注元(f)
            '仲介金の内税・外税は税率 8% で足し引きし、円で持つ（明細登録で整数として読む）
            ダブルクリック(f.TextBox3)
            選んで決定(開いている(Of F_受注登録_品目選択)(), 0)
            f.TextBox10.Text = "55"
            f.CheckBox2.Checked = False
            ' Unchecking CheckBox2 adds 8%: 55×1.08 = 59.4 shows as 59, and 59÷1.08 ≈ 54.6 comes
            ' back as 55.
            Assert.Equal("59", f.TextBox10.Text)
            f.CheckBox2.Checked = True
            Assert.Equal("55", f.TextBox10.Text)
            f.TextBox10.Text = "108"
            明細登録(f, 3)
            明細登録(f, 2)
            ' Lines of 3 and 2 leave 5/5; deleting the second line gives back 2 (7/7), and the new
            ' line of 1 brings it to 6.
            Assert.Equal("5/5", 在庫と残数())
            行を選ぶ(f.DataGridView1, 1)
            f.削除ToolStripMenuItem.PerformClick()
            Assert.Equal("見積明細削除|見積明細を削除しました。", m.表示.Last())
            Assert.Equal("7/7", 在庫と残数())
            '削除のあとも明細を続けて登録できる
            明細登録(f, 1)
            Assert.Equal("6/6", 在庫と残数())
            f.Button5.PerformClick()
        End Using
        ' Lines of 3 and 1 at 1000 give 4000, tax 320, and 仲介金 108 per unit ×4 = 432; 見積flg stays
        ' 0 until conversion.
        Assert.Equal("4000/320/432/0/1", SQL値("SELECT 合計金額 || '/' || 合計消費税 || '/' || 合計仲介金 || '/' || 見積flg || '/' || count(*) FROM 受注"))
        Assert.Equal(1, 一覧.DataGridView1.RowCount)

        Using m As New メッセージ応答()
            Using p As New 画面応答(Of F_受注キャンセル)(Sub(x)
                                                          行を選ぶ(x.DataGridView1, 1)
                                                          x.キャンセルToolStripMenuItem.PerformClick()
                                                          x.Close()
                                                      End Sub)
                一覧.仮受注削除ToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal("キャンセル|明細をキャンセルしました。", m.表示.Last())
        End Using
        '読み直した一覧の明細は残った行だけ
        Assert.Equal("3", 列の値(一覧.DataGridView2, "数量"))

        一覧.ToolStripTextBox1.Text = "20261201"
        Using m As New メッセージ応答()
            一覧.ToolStripMenuItem1.PerformClick()
        End Using
        ' Conversion takes 受注日 from the YYYYMMDD text and sets 見積flg to 1 on the order and on its
        ' remaining line, so both quotation grids empty.
        Assert.Equal("2026/12/01/1/1", SQL値("SELECT 受注日 || '/' || 見積flg || '/' || (SELECT group_concat(見積flg) FROM 受注明細) FROM 受注"))
        Assert.Equal("0/0", 一覧.DataGridView1.RowCount & "/" & 一覧.DataGridView2.RowCount)
        一覧.Close()
    End Sub
End Class

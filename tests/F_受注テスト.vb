''' <summary>
''' Exercises the F_受注 list. The first test enters an order line by line with validation and stock
''' checks. The others move orders to 請求, cancel a single line and then a whole order with stock
''' returned, and open 受注書 and 見積書 for the chosen row.
''' </summary>
Public Class F_受注テスト

    <Fact>
    Public Sub 新規受注を登録し_最終行を削除して戻し_確定する()
        受注マスター()
        Dim 一覧 = 開く(Of F_受注)()
        一覧.新規受注登録ToolStripMenuItem.PerformClick()
        Dim f = 開いている(Of F_受注登録)()
        Using m As New メッセージ応答()
            ' Button4 with nothing entered is refused before any line is written.
            f.Button4.PerformClick()
            Assert.Equal("受注明細登録|未入力の項目があります。", m.表示.Last())
            取引先と受注元(f)
            Assert.Equal("山田商店/A店/10%", f.TextBox2.Text & "/" & f.TextBox5.Text & "/" & f.Label19.Text)

            ダブルクリック(f.TextBox3)
            選んで決定(開いている(Of F_受注登録_品目選択)(), 0)
            '仲介金は税込単価の10%。外税にして内税に戻すと、税率8%分を足して除いた元の額になる
            Assert.Equal("部品/1000/108", f.TextBox3.Text & "/" & f.TextBox7.Text & "/" & f.TextBox10.Text)
            ' Round trip on 108: adding 8% and removing it again lands back on 108.
            f.CheckBox2.Checked = False
            f.CheckBox2.Checked = True
            Assert.Equal("108", f.TextBox10.Text)
            '税を足し引きして円未満が出ても、仲介金は円で持つ（明細登録で整数として読む）
            f.TextBox10.Text = "55"
            f.CheckBox2.Checked = False
            ' 55×1.08 = 59.4 is kept as 59, and 59÷1.08 ≈ 54.6 comes back as 55.
            Assert.Equal("59", f.TextBox10.Text)
            f.CheckBox2.Checked = True
            Assert.Equal("55", f.TextBox10.Text)
            f.TextBox10.Text = "108"
            f.Button4.PerformClick()
            ' A stock-managed item needs a purchase price picked in F_受注登録_仕入額選択 before its line
            ' can be added.
            Assert.Equal("受注明細登録|在庫管理している品目は仕入額を一覧から選択してください。", m.表示.Last())
            ダブルクリック(f.TextBox1)
            選んで決定(開いている(Of F_受注登録_仕入額選択)(), 0)
            f.TextBox8.Text = "."   '数でない外注費は断る
            f.Button4.PerformClick()
            Assert.Equal("受注明細登録|外注費を正しく入力してください。", m.表示.Last())
            ' An empty 外注費 is accepted where "." was not; the line of 3 then comes off both stock
            ' and 残数, leaving 7/7.
            f.TextBox8.Text = ""
            f.NumericUpDown1.Value = 3
            f.Button4.PerformClick()
            Assert.Equal("7/7", 在庫と残数())

            明細登録(f, 2)
            Assert.Equal("5/5", 在庫と残数())
            行を選ぶ(f.DataGridView1, 1)
            f.削除ToolStripMenuItem.PerformClick()
            Assert.Equal("受注明細削除|受注明細を削除しました。", m.表示.Last())
            ' Deleting the line of 2 (grid row 1) returns its 2 units to both stock and 残数.
            Assert.Equal("7/7", 在庫と残数())

            '在庫 0 の品目の明細を単価 "-"（0 として登録）で足して消すと、在庫数は 0 に戻る
            SQL値("UPDATE 品目 SET 在庫数 = '0'")
            ダブルクリック(f.TextBox3)
            選んで決定(開いている(Of F_受注登録_品目選択)(), 0)
            ダブルクリック(f.TextBox1)
            選んで決定(開いている(Of F_受注登録_仕入額選択)(), 0)
            f.TextBox7.Text = "-"
            f.Button4.PerformClick()
            ' Stock 0 goes to -1 while the purchase's 残数 drops from 7 to 6; the unit price "-" is
            ' held as 0, listed after the 1000 line.
            Assert.Equal("-1/6", 在庫と残数())
            Assert.Equal("1000,0", 列の値(f.DataGridView1, "単価"))
            行を選ぶ(f.DataGridView1, 1)
            f.削除ToolStripMenuItem.PerformClick()
            ' Deleting the line restores both values: stock back to 0 and 残数 back to 7.
            Assert.Equal("0/7", 在庫と残数())

            f.Button5.PerformClick()
        End Using
        ' Only the line of 3 remains: 3×1000 = 3000, tax 240, and 仲介金 3×108 = 324; a new order's
        ' 受注ID equals its ID as text.
        Assert.Equal("3000/240/1800/324/A店/1/1/1", SQL値("SELECT 合計金額 || '/' || 合計消費税 || '/' || CAST(合計仕入額 AS INT) || '/' || 合計仲介金 || '/' || ステータス || '/' || 見積flg || '/' || 取引先ID || '/' || 受注元ID FROM 受注 WHERE 受注ID = CAST(ID AS TEXT)"))
        Assert.Equal(1, 一覧.DataGridView1.RowCount)
        Assert.True(一覧.Enabled)
        一覧.Close()
    End Sub

    <Fact>
    Public Sub 請求フォームへ移動で請求を作る()
        新しいデータベース()
        'CSV から取り込んだ受注は 受注ID が ID と違う
        SQL値("INSERT INTO 受注(ID,受注ID,取引先ID,取引先,受注日,ステータス,見積flg) VALUES(1,'A100','2','佐藤','2026/01/05','A店',1),(2,'2','1','山田','2026/01/06','B店',1),(3,'3','3','鈴木','2026/01/07','C店',1)")
        SQL値("INSERT INTO 受注明細(受注ID,小計金額,消費税額) VALUES('A100',1000,80),('A100',2000,160),('2',500,40),('3',300,30)")
        Dim f = 開く(Of F_受注)()
        行を選ぶ(f.DataGridView1, 1)
        行を選ぶ(f.DataGridView1, 0)
        ' A100 is current here, reached through a selection change from row 1 to row 0.
        Using m As New メッセージ応答()
            f.請求フォームへ追加ToolStripMenuItem.PerformClick()
            '移動した行は一覧から消え、選ばれている次の行とラベル・明細が合い、続けて移動できる
            Assert.Equal("2,3/2/2/2", 列の値(f.DataGridView1, "受注ID") & "/" & f.DataGridView1.CurrentRow.Cells("受注ID").Value & "/" & f.Label3.Text & "/" & 列の値(f.DataGridView2, "受注ID"))
            f.請求フォームへ追加ToolStripMenuItem.PerformClick()
            Assert.Equal("請求フォームへ移動|請求フォームへ移動しました。", m.表示.Last())
            f.請求フォームへ追加ToolStripMenuItem.PerformClick()
        End Using
        Dim 年 As String = Today.ToString("yy")
        ' 請求金額 sums each order's lines with tax (A100: 1000+80+2000+160 = 3240). 請求書番号 is the
        ' two-digit year, 受注ID, '-' and 取引先ID, for example yyA100-2.
        Assert.Equal("A100/佐藤/3240/" & 年 & "A100-2/A店/未収;2/山田/540/" & 年 & "2-1/B店/未収;3/鈴木/330/" & 年 & "3-3/C店/未収", SQL値("SELECT group_concat(受注ID || '/' || 宛名 || '/' || 請求金額 || '/' || 請求書番号 || '/' || ステータス || '/' || 状況, ';') FROM 請求"))
        Assert.Equal("未納,未納,未納", SQL値("SELECT group_concat(納品日) FROM 受注"))
        Assert.Equal("0/0", f.DataGridView1.RowCount & "/" & f.DataGridView2.RowCount)
        f.Close()
    End Sub

    <Fact>
    Public Sub 受注キャンセルで明細を一つ_次に全部取り消し在庫を戻す()
        新しいデータベース()
        SQL値("INSERT INTO 品目(品目,在庫数) VALUES('部品',5),('箱',8)")
        SQL値("INSERT INTO 仕入(品目ID,仕入額,数量,残数) VALUES(1,100,10,5),(2,50,10,8)")
        SQL値("INSERT INTO 受注(ID,受注ID,取引先,受注日,見積flg,合計金額) VALUES(3,'A7','佐藤','2026/01/05',1,4500)")
        ' Stock is 部品 5 and 箱 8; order A7 has lines 部品 ×2, 箱 ×3 and 部品 ×1, with a total of 4500.
        SQL値("INSERT INTO 受注明細(受注ID,品目ID,品目,数量,小計金額,消費税額,仕入額,外注費,仲介金,仕入ID) VALUES('A7',1,'部品',2,2000,160,200,0,0,1),('A7',2,'箱',3,1500,120,150,0,0,2),('A7',1,'部品',1,1000,80,100,0,0,1)")
        Dim f = 開く(Of F_受注)()
        Using m As New メッセージ応答()
            Using p As New 画面応答(Of F_受注キャンセル)(Sub(x)
                                                          行を選ぶ(x.DataGridView1, 1)
                                                          x.キャンセルToolStripMenuItem.PerformClick()
                                                          x.Close()
                                                      End Sub)
                f.受注キャンセルToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal("キャンセル|明細をキャンセルしました。", m.表示.Last())
            ' Cancelling grid row 1 (箱 ×3) returns 3 to 箱's stock and purchase 残数, taking them
            ' from 8 to 11, and lowers 合計金額 by 1500 to 3000.
            Assert.Equal("5/5;11/11", SQL値("SELECT group_concat(在庫数 || '/' || 残数, ';') FROM 品目 JOIN 仕入 ON 仕入.品目ID = 品目.ID"))
            Assert.Equal("3000/部品,部品", SQL値("SELECT 合計金額 || '/' || (SELECT group_concat(品目) FROM 受注明細) FROM 受注"))
            '一覧を読み直した受注の明細も取り消した行が消えている
            Assert.Equal("部品,部品", 列の値(f.DataGridView2, "品目"))

            Using p As New 画面応答(Of F_受注キャンセル)(Sub(x) x.Button1.PerformClick())
                f.受注キャンセルToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal("キャンセル|をキャンセルしました。", m.表示.Last())
        End Using
        ' Cancelling the whole order returns the remaining 3 部品 (2+1), taking both stock and 残数
        ' from 5 to 8, and deletes the order and its lines.
        Assert.Equal("8/8;11/11", SQL値("SELECT group_concat(在庫数 || '/' || 残数, ';') FROM 品目 JOIN 仕入 ON 仕入.品目ID = 品目.ID"))
        Assert.Equal(0L, SQL値("SELECT (SELECT count(*) FROM 受注) + (SELECT count(*) FROM 受注明細)"))
        Assert.Equal("0/0", f.DataGridView1.RowCount & "/" & f.DataGridView2.RowCount)
        Assert.True(f.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub 受注書と見積書が選んだ行で開く()
        Using 日本 As New 日本語環境()
            新しいデータベース()
            ' The test relies on F_受注 listing the two 見積flg 1 rows, so its row 1 is 受注ID 2, while
            ' F_仮受注 lists only 受注ID 3.
            SQL値("INSERT INTO 受注(ID,受注ID,取引先ID,取引先,受注日,見積flg) VALUES(1,'A1','5','佐藤','2026/01/05',1),(2,'2','6','山田','2026/01/06',1),(3,'3','7','鈴木','2026/01/07',0)")
            Dim 開いた As String = ""
            Dim 受注 = 開く(Of F_受注)()
            行を選ぶ(受注.DataGridView1, 1)
            Using p As New 画面応答(Of F_受注書作成)(Sub(x)
                                                        開いた = x.Label1.Text & "/" & x.TextBox1.Text & "/" & x.TextBox2.Text & "/" & x.ComboBox1.Text
                                                        x.Close()
                                                    End Sub)
                受注.受注書作成ToolStripMenuItem.PerformClick()
            End Using
            ' TextBox2 is the two-digit year, 受注ID, '-' and 取引先ID, built the same way as 請求書番号.
            Assert.Equal("2/山田/" & Today.ToString("yy") & "2-6/様", 開いた)
            受注.Close()

            Dim 見積 = 開く(Of F_仮受注)()
            Using p As New 画面応答(Of F_見積書作成)(Sub(x)
                                                        開いた = x.Label1.Text & "/" & x.TextBox1.Text & "/" & x.TextBox2.Text
                                                        x.Close()
                                                    End Sub)
                見積.見積書作成ToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal("3/鈴木/" & Today.ToString("yy") & "3-7", 開いた)
            見積.Close()
        End Using
    End Sub
End Class

'受注・見積・請求・領収の一覧で取引先を選んで検索すると、その取引先の行だけが並ぶこと
Public Class 取引先検索テスト

    ' 検索窓のダブルクリックで取引先一覧の先頭を選んで検索し「検索後の列の値 / クリア後の列の値」を返す
    Private Function 選んで検索(Of T As {Form, New})() As String
        Dim f = 開く(Of T)()
        ' While the client selection form is open, the given action picks its row 0 and confirms.
        Using p As New 画面応答(Of F_受注登録_取引先選択)(Sub(x) 選んで決定(x, 0))
            ダブルクリック(部品(f, "TextBox2"))
        End Using
        Dim g As DataGridView = CType(部品(f, "DataGridView1"), DataGridView)
        ' Button1 runs the search with the chosen client, and Button2 clears it.
        CType(部品(f, "Button1"), Button).PerformClick()
        Dim 結果 As String = 列の値(g, "受注ID")
        CType(部品(f, "Button2"), Button).PerformClick()
        結果 &= "/" & 列の値(g, "受注ID")
        f.Close()
        Return 結果
    End Function

    <Fact>
    Public Sub 取引先1を選ぶと取引先11の行は並ばず_クリアで全部に戻る()
        新しいデータベース()
        ' IDs 1 and 11 share a leading digit, so a partial match on the ID would wrongly include
        ' client 11's rows.
        SQL値("INSERT INTO 取引先(ID,取引先名) VALUES(1,'山田商事'),(11,'山田商事 大阪')")
        SQL値("INSERT INTO 請求(受注ID,取引先ID,請求書番号,宛名,状況,支払い期限,領収日) VALUES('A1','1','26A11','山田商事','未収','2026/01/01',NULL),('B2','11','26B211','山田商事 大阪','未収','2026/01/02',NULL),('C3','1','26C31','山田商事','領収',NULL,'2026/12/02'),('D4','11','26D411','山田商事 大阪','領収',NULL,'2026/12/01')")
        SQL値("INSERT INTO 受注(受注ID,取引先ID,取引先,受注日,納品日,見積flg) VALUES('E5','1','山田商事','2026/01/05','0','1'),('F6','11','山田商事 大阪','2026/01/06','0','1'),('G7','1','山田商事','2026/01/07','0','0'),('H8','11','山田商事 大阪','2026/01/08','0','0')")
        ' Each list shows only its own rows: unpaid 請求 rows, received rows, orders flagged 1 and
        ' orders flagged 0; in each case only client 1's row remains after the search.
        Assert.Equal("A1/A1,B2", 選んで検索(Of F_請求)())
        Assert.Equal("C3/C3,D4", 選んで検索(Of F_領収)())
        Assert.Equal("E5/E5,F6", 選んで検索(Of F_受注)())
        Assert.Equal("G7/G7,H8", 選んで検索(Of F_仮受注)())
    End Sub
End Class

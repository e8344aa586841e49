''' <summary>
''' Writes a Shift_JIS auction CSV holding a header, two full 31-field rows and one short row, then
''' imports it through F_CSVインポート. It checks that only the two full rows become an order, an order
''' line and an invoice each, and that the amounts derived from the 1080 price are correct.
''' </summary>
Public Class F_CSVインポートテスト

    ' オークションの CSV 1行（31 項目）：0 ID, 2 タイトル, 4 終了日時, 5 落札数, 10 落札者, 29 落札金額
    Private Function 行(id As String, タイトル As String, 終了 As String, 数 As String, 落札者 As String, 金額 As String) As String
        Dim f(30) As String
        ' Unset fields get the non-empty filler x0 to x30, so only the six named positions carry
        ' meaning.
        For i As Integer = 0 To 30 : f(i) = "x" & i : Next
        f(0) = id : f(2) = タイトル : f(4) = 終了 : f(5) = 数 : f(10) = 落札者 : f(29) = 金額
        Return String.Join(",", f)
    End Function

    <Fact>
    Public Sub Shift_JISのCSVを受注_受注明細_請求に取り込み_失敗する行は飛ばす()
        Dim dir As String = 新しいデータベース()
        SQL値("INSERT INTO 受注元(受注元,仲介金率,仲介手数料,備考,委託金率,委託手数料) VALUES('オークション','10%',100,'','20%',50)")
        Dim csv As String = Path.Combine(dir, "落札.csv")
        ' Code page 932 is the Windows Shift_JIS encoding named in the test.
        File.WriteAllLines(csv, {
            "オークションID,x1,タイトル,x3,終了日時,落札数", ' 見出し行：数値に変換できず飛ばされる
            行("a100", "茶碗", "2026/12/01 10:00", "1", "山田", "1080"),
            行("a101", "湯呑", "2026/12/02 11:00", "2", "佐藤", "2160"),
            "a102,短い行"}, Encoding.GetEncoding(932))

        Dim f = 開く(Of F_CSVインポート)()
        f.OpenFileDialog1.FileName = csv
        f.Button1.Enabled = True
        Using m As New メッセージ応答()
            f.Button1.PerformClick()
            Assert.Equal("[オークション] CSVファイルのインポート|処理が完了しました。", m.表示.Last())
        End Using

        Assert.Equal(2L, SQL値("SELECT COUNT(*) FROM 受注"))
        Assert.Equal(2L, SQL値("SELECT COUNT(*) FROM 受注明細"))
        Assert.Equal(2L, SQL値("SELECT COUNT(*) FROM 請求"))
        ' 1080 円（税込 8%）→ 税抜 1000、税 80、仲介金 0.1×1000×1.08＋100、委託金 0.2×900×1.08＋50
        Assert.Equal("1000|80|208|オークション|1", SQL値("SELECT 合計金額||'|'||合計消費税||'|'||合計仲介金||'|'||ステータス||'|'||見積flg FROM 受注 WHERE 受注ID = 'a100'"))
        ' The 委託金 formula works out to 0.2×900×1.08+50 = 244.4, held as 244; the 仲介金 above is
        ' 108+100 = 208.
        Assert.Equal("茶碗|1|244", SQL値("SELECT 品目||'|'||数量||'|'||委託金 FROM 受注明細 WHERE 受注ID = 'a100'"))
        Assert.Equal("山田|1080|未収", SQL値("SELECT 宛名||'|'||請求金額||'|'||状況 FROM 請求 WHERE 受注ID = 'a100'"))
        f.Close()
    End Sub
End Class

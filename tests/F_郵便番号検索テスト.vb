''' <summary>
''' Checks postal code lookup over the bundled KEN_ALL.CSV. A full code with a hyphen yields one
''' row. A leading part yields every code with that prefix and a count label. Part of an address
''' matches across prefecture, city and town together. A missing file yields an empty list and a
''' message.
''' </summary>
Public Class F_郵便番号検索テスト

    ' 郵便番号照合のリンクと同じく開いて検索し、一覧の行を「郵便番号|都道府県|市区町村|町域」で返す
    ' （ビルド出力の KEN_ALL.CSV は stubs/KEN_ALL.CSV）
    Private Function 検索(f As F_郵便番号検索, 語 As String) As String()
        f.TextBox1.Text = 語
        f.Button1.PerformClick()
        ' Each row becomes its cells joined with | in column order.
        Return f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))).ToArray()
    End Function

    <Fact>
    Public Sub 郵便番号またはその先頭で該当する行を一覧にする()
        Dim f = 開く(Of F_郵便番号検索)()
        Assert.Equal({"1000014|東京都|千代田区|永田町（次のビルを除く）"}, 検索(f, "100-0014"))
        ' Six rows start with 100, and the label below reports that count.
        Assert.Equal(6, 検索(f, "100").Length)   '先頭一致（810-0001 などは含まない）
        Assert.Equal("6 件", f.Label2.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub 住所の一部で都道府県から町域までを通して探す()
        Dim f = 開く(Of F_郵便番号検索)()
        Assert.Equal({"1000005|東京都|千代田区|丸の内（次のビルを除く）", "4600002|愛知県|名古屋市中区|丸の内"}, 検索(f, "丸の内"))
        Assert.Equal({"2310023|神奈川県|横浜市中区|山下町"}, 検索(f, "横浜市中区山下"))
        f.Close()
    End Sub

    <Fact>
    Public Sub KEN_ALL_CSVが無ければメッセージを出す()
        Dim f = 開く(Of F_郵便番号検索)()
        ' A fresh GUID folder guarantees the file does not exist.
        f.ファイル = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"), "KEN_ALL.CSV")
        Using m As New メッセージ応答()
            Assert.Empty(検索(f, "1000014"))
            Assert.StartsWith("郵便番号検索|郵便番号データ ", m.表示.Single())
        End Using
        f.Close()
    End Sub
End Class

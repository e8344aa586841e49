''' <summary>
''' Applies the schema a second time over a fresh database and checks that all ten tables remain.
''' New 受注 rows get the default 納品日 "0", and new 請求 rows get the default 状況 "未収".
''' </summary>
Public Class スタートテスト

    <Fact>
    Public Sub 起動時のスキーマ適用で新しいdata_dbに全テーブルができる()
        新しいデータベース()
        スキーマ適用()   '二度目も既存のテーブルを壊さない
        Assert.Equal(10L, SQL値("SELECT COUNT(*) FROM sqlite_master WHERE type = 'table' AND name NOT LIKE 'sqlite_%'"))
        SQL値("INSERT INTO 受注(受注ID) VALUES('A1')")
        Assert.Equal("0", SQL値("SELECT 納品日 FROM 受注"))
        SQL値("INSERT INTO 請求(受注ID) VALUES('A1')")
        Assert.Equal("未収", SQL値("SELECT 状況 FROM 請求"))
    End Sub
End Class

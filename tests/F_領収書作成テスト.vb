''' <summary>
''' Checks the receipt form. It shows the billed amount from the billing row and keeps the issued
''' notice set before Show. It refuses to print without a number and writes no output date then.
''' After a complete print it records today's date and fills the page with number, addressee,
''' amount, note, tax and second item.
''' </summary>
Public Class F_領収書作成テスト

    <Fact>
    Public Sub 請求金額の領収書を印刷し_領収書出力日を記録する_未入力なら記録しない()
        新しいデータベース()
        帳票を用意()
        SQL値("INSERT INTO 請求(受注ID,請求書番号,宛名,敬称,請求金額,状況,領収日) VALUES('A1','2601','山田','様',3300,'領収','2026/05/01')")
        SQL値("INSERT INTO 受注明細(受注ID,品目,単価,数量,小計金額,消費税額) VALUES('A1','茶碗',1000,2,2000,200),('A1','湯呑',500,2,1000,100)")
        ' F_領収 と同じく発行済みの知らせを出し、受注ID・請求書番号・領収日・宛名・敬称を入れて開く
        Dim f As New F_領収書作成
        f.Label5.Visible = True
        f.Label1.Text = "A1"
        f.DateTimePicker2.Value = New Date(2026, 5, 1)
        f.TextBox1.Text = "山田"
        f.ComboBox1.Text = "様"
        f.Show()
        Application.DoEvents()
        Assert.True(f.Label5.Visible)
        Assert.Equal(2, f.DataGridView1.RowCount)
        ' ¥3,300 is the billing row's 請求金額, matching 2000+200+1000+100 from the details.
        Assert.Equal("¥3,300-", f.Label9.Text)

        Using m As New メッセージ応答(), p As New プレビュー応答()
            f.Button2.PerformClick()   '番号が空
            Assert.Equal("領収書作成|未入力項目があります。", m.表示.Single())
            Assert.IsType(Of DBNull)(SQL値("SELECT 領収書出力日 FROM 請求"))
            f.TextBox2.Text = "2601"
            f.Button2.PerformClick()
            Assert.Equal(1, p.閉じた数)
        End Using
        Assert.Equal(CStr(Today), SQL値("SELECT 領収書出力日 FROM 請求 WHERE 受注ID = 'A1'"))
        Dim pc = f.PrintControl1
        ' Tax ¥300 is 200+100, and i2 is the second item, 湯呑.
        Assert.Equal("1/1|2601|山田|¥3,300-|但し お品代として|¥300|湯呑", String.Join("|", 帳票値(pc, "page"), 帳票値(pc, "領収書番号"), 帳票値(pc, "Table4", "宛名"), 帳票値(pc, "領収金額"), 帳票値(pc, "但し書き"), 帳票値(pc, "消費税"), 帳票値(pc, "Table1", "i2")))
        f.Close()
    End Sub
End Class

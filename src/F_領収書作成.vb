Imports System.Data.SQLite
Imports Microsoft.Win32.Registry

'領収書の印刷（F_領収 の「領収書作成」から開く。Label5 = 発行済みの知らせ）
Partial Public Class F_領収書作成

    ''' <summary>
    ''' The connection is opened in Load for the order's details and amount, and again in
    ''' Button2_Click for the output date.
    ''' </summary>
    Dim cn As New SQLiteConnection("Data Source = data.db")
    Dim 受注明細set As New DataSet("t_受注明細")
    Dim cmd As SQLiteCommand
    ''' <summary>
    ''' This page counter is shared by Button2_Click and PrintPage. It is reset to 0 before each
    ''' preview and after the last page, so every print run starts at page 1.
    ''' </summary>
    Dim ipagenum As Integer
    ''' <summary>
    ''' Set once in Load, then used both for Label9 and for the printed amount.
    ''' </summary>
    Dim 領収金額 As Long

    Private Sub F_領収書作成_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Hide()
        DataGridView1.RowTemplate.Height = 30

        '明細を品目・単価ごとにまとめる（Label1 = 受注ID）
        cn.Open()
        明細を表示(cn, Label1.Text, 受注明細set, DataGridView1)

        '領収金額は請求の請求金額（税込）
        cmd = New SQLiteCommand("SELECT 請求金額 FROM 請求 WHERE 受注ID = @orderId", cn)
        cmd.Parameters.AddWithValue("@orderId", Label1.Text)
        ' ExecuteScalar gives Nothing when no 請求 row exists and DBNull when the column is null.
        ' Both cases show as ¥0.
        Dim 金額 As Object = cmd.ExecuteScalar()
        cn.Close()
        If 金額 Is Nothing OrElse IsDBNull(金額) Then
            領収金額 = 0
        Else
            領収金額 = CLng(金額)
        End If
        ' For example, 12345 displays as "¥12,345-".
        Label9.Text = Format(領収金額, "¥#,0") & "-"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    '領収書出力日を記録して印刷プレビュー
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The recipient name in TextBox1 and the receipt number in TextBox2 are both printed, so
        ' neither may be empty.
        If TextBox1.TextLength = 0 OrElse TextBox2.TextLength = 0 Then
            MessageBox.Show("未入力項目があります。", "領収書作成", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try
            cn.Open()
            ' The output date is saved before the preview opens, so it is recorded even if the
            ' preview is closed without printing.
            cmd = New SQLiteCommand("UPDATE 請求 set '領収書出力日' = @outputDate where 受注ID = @orderId", cn)
            ' CStr(Today) stores the date in the current culture's short-date text, with no time
            ' part.
            cmd.Parameters.AddWithValue("@outputDate", CStr(Today))
            cmd.Parameters.AddWithValue("@orderId", Label1.Text)
            cmd.ExecuteNonQuery()
            cn.Close()

            ' Reset so that the first PrintPage call prints page 1.
            ipagenum = 0
            PrintPreviewDialog1.StartPosition = FormStartPosition.CenterScreen
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            cn.Close()
            MessageBox.Show("領収書の印刷が実行できませんでした。", "エラーコード : F_領収書作成-B2-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Any failure, whether in the update or in the preview, closes the form.
            Me.Close()
        End Try
    End Sub

    '領収書。1 ページ目に請求金額・但し書きと内訳 10 行、11～30 行目は 2 ページ目に 20 行
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim cname As String = CStr(GetValue("HKEY_CURRENT_USER\Software\dsm", "cname", "自社名")) '自社の会社名
        Dim cadd As String = CStr(GetValue("HKEY_CURRENT_USER\Software\dsm", "cadd", "自社住所")) '自社の住所
        ' Up to 10 rows fit on one page, and more rows need two. For example, 25 rows print as
        ' "1/2" and "2/2".
        Dim pagenum As Integer = If(DataGridView1.RowCount <= 10, 1, 2) '印刷するページ数
        Dim 先頭 As Integer 'このページの最初の行
        Dim 行数 As Integer 'このページに載る行数
        Try
            ' The counter is incremented before the check, so the first call after a reset is page
            ' 1.
            ipagenum += 1
            If ipagenum = 1 Then
                PrintControl1.OpenFile("receipt.rpr")
                PrintControl1.SetText("領収書番号", TextBox2.Text)
                PrintControl1.SetText("領収日", DateTimePicker2.Text)
                PrintControl1.SetTableCellText("Table4", "宛名", TextBox1.Text)
                PrintControl1.SetText("敬称", ComboBox1.Text)
                PrintControl1.SetText("Text1", cname)
                PrintControl1.SetTableCellText("Table5", "住所", cadd)
                PrintControl1.SetText("領収金額", Format(領収金額, "¥#,0") & "-")
                PrintControl1.SetText("但し書き", "但し " & TextBox3.Text)
                '内消費税は明細から足す
                Dim tax As Long = 0
                ' Tax is summed over every grid row, not just the 10 on page 1, so the figure
                ' covers both pages.
                For Each row As DataGridViewRow In DataGridView1.Rows
                    tax += 数値(row.Cells("消費税額").Value)
                Next
                PrintControl1.SetText("消費税", Format(tax, "¥#,0"))
                先頭 = 0
                行数 = 10
            Else
                PrintControl1.OpenFile("receipt_2.rpr")
                ' The second page repeats the receipt number with a suffix. For example, "R100"
                ' becomes "R100-02".
                PrintControl1.SetText("領収書番号", TextBox2.Text & "-02")
                先頭 = 10
                行数 = 20
            End If
            PrintControl1.SetText("page", ipagenum & "/" & pagenum) 'ページ数
            明細を入れる(PrintControl1, DataGridView1, 先頭, 行数)
            '31 行目からは載らない (2 ページまで)
            If ipagenum = 1 AndAlso DataGridView1.RowCount > 10 Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
                ' Resetting after the final page lets a second print from the preview dialog start
                ' again at page 1.
                ipagenum = 0
            End If
            PrintControl1.PrintPage(e.Graphics)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ipagenum = 0 '次の印刷は 1 ページ目から（このページで終える）
            e.HasMorePages = False
        End Try
    End Sub
End Class

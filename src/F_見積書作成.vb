Imports System.Data.SQLite
Imports Microsoft.Win32.Registry

'見積書の印刷（F_仮受注 の「見積書作成」から開く）
Partial Public Class F_見積書作成

    Dim cn As New SQLiteConnection("Data Source = data.db")
    Dim 受注明細set As New DataSet("t_受注明細")
    ''' <summary>
    ''' Counts pages across successive PrintPage calls; it is reset to 0 before each preview and
    ''' after the last page, so the next print starts again at page 1.
    ''' </summary>
    Dim ipagenum As Integer

    Private Sub F_見積書作成_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Hide()
        DataGridView1.RowTemplate.Height = 30

        '明細を品目・単価ごとにまとめる（Label1 = 受注ID）
        cn.Open()
        明細を表示(cn, Label1.Text, 受注明細set, DataGridView1)
        cn.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    '印刷プレビュー（見積書は記録する日付が無いので、そのまま印刷する）
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' TextBox1 supplies the addressee and TextBox2 the quote number on the printout, so both
        ' are required; the remarks in TextBox3 may be empty.
        If TextBox1.TextLength = 0 OrElse TextBox2.TextLength = 0 Then
            MessageBox.Show("未入力項目があります。", "見積書作成", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Try
            ' A previous print that stopped partway could leave the counter above 0, so it is
            ' cleared before the preview renders.
            ipagenum = 0
            PrintPreviewDialog1.StartPosition = FormStartPosition.CenterScreen
            PrintPreviewDialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show("見積書の印刷が実行できませんでした。", "エラーコード : F_見積書作成-B2-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    '見積書。1 ページ目に見出し・合計・備考と 10 行、11～30 行目は 2 ページ目に 20 行
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim cname As String = CStr(GetValue("HKEY_CURRENT_USER\Software\dsm", "cname", "自社名")) '自社の会社名
        Dim cadd As String = CStr(GetValue("HKEY_CURRENT_USER\Software\dsm", "cadd", "自社住所")) '自社の住所
        ' With 10 rows this gives 1 page; with 11 or more it gives 2, which is the total shown in
        ' the page label.
        Dim pagenum As Integer = If(DataGridView1.RowCount <= 10, 1, 2) '印刷するページ数
        Dim 先頭 As Integer 'このページの最初の行
        Dim 行数 As Integer 'このページに載る行数
        Try
            ' The first call makes this 1, so the heading template is used; the second call makes
            ' it 2, so the continuation template is used.
            ipagenum += 1
            If ipagenum = 1 Then
                PrintControl1.OpenFile("quote.rpr")
                PrintControl1.SetText("見積書番号", TextBox2.Text)
                PrintControl1.SetText("見積日", DateTimePicker2.Text)
                PrintControl1.SetText("有効期限", DateTimePicker1.Text)
                PrintControl1.SetTableCellText("Table4", "宛名", TextBox1.Text)
                PrintControl1.SetText("敬称", ComboBox1.Text)
                PrintControl1.SetText("Text1", cname)
                PrintControl1.SetTableCellText("Table5", "住所", cadd)
                PrintControl1.SetText("備考", TextBox3.Text)
                '合計は明細から計算し直す
                PrintControl1.SetText("見積金額", Format(合計を入れる(PrintControl1, DataGridView1), "¥#,0") & "-")
                先頭 = 0
                行数 = 10
            Else
                ' For example, with 25 rows the first page takes rows 0 to 9, and this page starts
                ' at row 10 with room for 20 rows.
                PrintControl1.OpenFile("quote_2.rpr")
                PrintControl1.SetText("見積書番号", TextBox2.Text & "-02")
                先頭 = 10
                行数 = 20
            End If
            PrintControl1.SetText("page", ipagenum & "/" & pagenum) 'ページ数
            明細を入れる(PrintControl1, DataGridView1, 先頭, 行数)
            '31 行目からは載らない (2 ページまで)
            If ipagenum = 1 AndAlso DataGridView1.RowCount > 10 Then
                ' A second page is requested only after page 1, so the job never runs past two
                ' pages.
                e.HasMorePages = True
            Else
                e.HasMorePages = False
                ' The preview's print button runs the whole job again, so the counter must be back
                ' at 0 when the job ends.
                ipagenum = 0
            End If
            PrintControl1.PrintPage(e.Graphics)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' Ending the job here leaves no half-finished page count for the next print.
            ipagenum = 0 '次の印刷は 1 ページ目から（このページで終える）
            e.HasMorePages = False
        End Try
    End Sub
End Class

' Builds and prints an invoice for one order. On load, the order's detail lines are read from the
' SQLite database, grouped by item and unit price, and bound to the grid, while the transfer
' details and remarks come from per-user registry values. The print button checks the addressee
' and invoice number, writes the invoice header fields to the 請求 row, then opens a print preview.
' That preview's PrintPage handler fills report templates from the form's controls and grid rows.
' The page counter field must be zero before each preview so that printing starts at the first
' page.
Imports System.Data.SQLite
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Windows

Partial Public Class F_請求書作成
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox

    Private printFont As Font
    ''' <summary>
    ''' The path is relative, so the database file is resolved against the process's current
    ''' directory; the connection is opened and closed around each use rather than held open.
    ''' </summary>
    Dim cn As New SQLiteConnection("Data Source = data.db")

    Dim dadp As SQLiteDataAdapter
    ''' <summary>
    ''' Holds the grouped detail rows bound to the grid; the totals and the printed rows are later
    ''' read from the grid, not from the database.
    ''' </summary>
    Dim 受注明細set As New DataSet("t_受注明細")
    Dim cmd As SQLiteCommand
    ''' <summary>
    ''' Page counter shared by the print button and PrintPage; 0 means the next PrintPage call
    ''' produces page 1.
    ''' </summary>
    Private ipagenum As Integer


    Private Sub F_請求書作成_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Hide()
        Label5.Hide()
        DataGridView1.RowTemplate.Height = 30

        cn.Open()

        ' Rows with the same item and unit price are merged into one, summing quantity and
        ' amounts; for example, two lines of one item at 500 with quantities 2 and 3 appear as a
        ' single row with quantity 5. Label1 holds the order ID used as the filter.
        dadp = New SQLiteDataAdapter("SELECT 品目, 単価, SUM(数量) AS 数量, SUM(小計金額) AS 小計金額, SUM(消費税額) AS 消費税額 FROM 受注明細 WHERE 受注ID = @orderId GROUP BY 品目, 単価 ORDER BY ID ASC", cn)
        dadp.SelectCommand.Parameters.AddWithValue("@orderId", Label1.Text)
        dadp.Fill(受注明細set, "t_受注明細")
        DataGridView1.DataSource = 受注明細set.Tables("t_受注明細")

        cn.Close()

        ' Column indexes follow the SELECT order: item, unit price, quantity, subtotal, tax.
        DataGridView1.Columns(1).Width = 80
        DataGridView1.Columns(2).Width = 40
        DataGridView1.Columns(3).Width = 80
        DataGridView1.Columns(4).Width = 80

        For Each column As DataGridViewColumn In DataGridView1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        DataGridView1.Columns(0).Width = 400
        DataGridView1.ClearSelection()


        ' GetValue returns the default "0" when a value is absent; the transfer details are shown
        ' only when all three parts are set, otherwise the box is left empty.
        Dim bb As String = CStr(Registry.GetValue("HKEY_CURRENT_USER" & "\Software\dsm", "bb", "0"))
        Dim kacc As String = CStr(Registry.GetValue("HKEY_CURRENT_USER" & "\Software\dsm", "kacc", "0"))
        Dim ahol As String = CStr(Registry.GetValue("HKEY_CURRENT_USER" & "\Software\dsm", "ahol", "0"))
        If bb = "0" OrElse kacc = "0" OrElse ahol = "0" Then
            TextBox3.Text = ""
        Else
            TextBox3.Text = bb & vbCrLf & kacc & vbCrLf & ahol
        End If

        Dim re As String = CStr(Registry.GetValue("HKEY_CURRENT_USER" & "\Software\dsm", "re", "0"))
        If re = "0" Then
            TextBox4.Text = ""
        Else
            TextBox4.Text = re
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim parsedDate As Date
        Dim parsedDate2 As Date
        ' Reformatting to yyyy/MM/dd and converting back drops any time part; CStr later writes
        ' the date in the current culture's format.
        parsedDate = DateTime.Parse(DateTimePicker2.Text)
        Dim date1 As Date = CDate(parsedDate.ToString("yyyy/MM/dd"))
        parsedDate2 = DateTime.Parse(DateTimePicker1.Text)
        Dim date2 As Date = CDate(parsedDate2.ToString("yyyy/MM/dd"))

        ' Both the addressee and the invoice number must be non-empty; the dates are already
        ' parsed before this check.
        If TextBox1.TextLength = 0 OrElse TextBox2.TextLength = 0 Then
            MessageBox.Show("未入力項目があります。", "請求書作成", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim total As Integer = 0
        Dim tax As Integer = 0
        Dim kkin As Integer
        ' Totals are summed from the grid rows, with one pass for subtotals and a second pass for
        ' tax.
        For Each row As DataGridViewRow In DataGridView1.Rows
            kkin = CInt(row.Cells("小計金額").Value)
            total = total + kkin
        Next
        For Each row As DataGridViewRow In DataGridView1.Rows
            Dim tax1 As Integer = CInt(row.Cells("消費税額").Value)
            tax = tax + tax1
        Next
        Dim totalWithTax As Integer = total + tax

        Try
            cn.Open()
            ' Label5 holds the billing record ID; today's date is recorded as the output date each
            ' time this runs.
            Dim strSQL As String = "UPDATE 請求 set '請求書番号' = @invoiceNo, '請求日' = @invoiceDate, '支払い期限' = @dueDate, '宛名' = @addressee, '敬称' = @honorific, '請求書出力日' = @outputDate where ID = @id"
            cmd = New SQLiteCommand(strSQL, cn)
            cmd.Parameters.AddWithValue("@invoiceNo", TextBox2.Text)
            cmd.Parameters.AddWithValue("@invoiceDate", CStr(date1))
            cmd.Parameters.AddWithValue("@dueDate", CStr(date2))
            cmd.Parameters.AddWithValue("@addressee", TextBox1.Text)
            cmd.Parameters.AddWithValue("@honorific", ComboBox1.Text)
            cmd.Parameters.AddWithValue("@outputDate", CStr(Today))
            cmd.Parameters.AddWithValue("@id", Label5.Text)
            cmd.ExecuteNonQuery()
            cn.Close()

            ' Reset so that the preview's first PrintPage call renders page 1.
            ipagenum = 0


            PrintPreviewDialog1.StartPosition = FormStartPosition.CenterScreen
            Me.PrintPreviewDialog1.ShowDialog()

            printFont = New Font("ＭＳ Ｐゴシック", 10)
        Catch ex As Exception
            ' On any failure the connection is closed, and the form closes after the message.
            cn.Close()
            MessageBox.Show("請求書の印刷が実行できませんでした。", "エラーコード : F_請求書作成-B2-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try
    End Sub

    '請求書。1 ページ目に見出し・合計・振込先・備考と 10 行、11～30 行目は 2 ページ目に 20 行
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim cname As String = CStr(Registry.GetValue("HKEY_CURRENT_USER\Software\dsm", "cname", "自社名")) '自社の会社名
        Dim cadd As String = CStr(Registry.GetValue("HKEY_CURRENT_USER\Software\dsm", "cadd", "自社住所")) '自社の住所
        ' Page 1 holds up to 10 detail rows and page 2 the next 20; for example, 15 rows give 2
        ' pages, with page 1 showing rows 0–9 and page 2 showing rows 10–14.
        Dim pagenum As Integer = If(DataGridView1.RowCount <= 10, 1, 2) '印刷するページ数
        Dim 先頭 As Integer 'このページの最初の行
        Dim 行数 As Integer 'このページに載る行数
        Try
            ipagenum += 1
            ' The first page uses the full template with addressee, company details, transfer
            ' info, remarks and totals; the second page uses its own template, marks the invoice
            ' number with a "-02" suffix and shows only the continuation rows.
            If ipagenum = 1 Then
                PrintControl1.OpenFile("bill.rpr")
                PrintControl1.SetText("請求書番号", TextBox2.Text)
                PrintControl1.SetText("請求日", DateTimePicker2.Text)
                PrintControl1.SetText("支払期限", DateTimePicker1.Text)
                PrintControl1.SetTableCellText("Table4", "宛名", TextBox1.Text)
                PrintControl1.SetText("敬称", ComboBox1.Text)
                PrintControl1.SetText("Text1", cname)
                PrintControl1.SetTableCellText("Table5", "住所", cadd)
                PrintControl1.SetText("振込先", TextBox3.Text)
                PrintControl1.SetText("備考", TextBox4.Text)
                '合計は明細から計算し直す
                合計を入れる(PrintControl1, DataGridView1)
                先頭 = 0
                行数 = 10
            Else
                PrintControl1.OpenFile("bill_2.rpr")
                PrintControl1.SetText("請求書番号", TextBox2.Text & "-02")
                先頭 = 10
                行数 = 20
            End If
            PrintControl1.SetText("page", ipagenum & "/" & pagenum) 'ページ数
            明細を入れる(PrintControl1, DataGridView1, 先頭, 行数)
            '31 行目からは載らない (2 ページまで)
            If ipagenum = 1 AndAlso DataGridView1.RowCount > 10 Then
                ' A second page is requested only on page 1 when there are more than 10 rows; on
                ' the last page the counter returns to 0, so printing again from the preview
                ' starts over at page 1.
                e.HasMorePages = True
            Else
                e.HasMorePages = False
                ipagenum = 0
            End If
            ' The page is drawn onto the event's graphics only after the fields and HasMorePages
            ' are set.
            PrintControl1.PrintPage(e.Graphics)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ipagenum = 0 '次の印刷は 1 ページ目から（このページで終える）
            e.HasMorePages = False
        End Try
    End Sub
End Class

Imports System.Data.SQLite

'印刷フォーム共通：明細グリッドの読み込みと、帳票への合計・明細の書き込み
Module 帳票印刷

    '受注明細を品目・単価ごとにまとめてグリッドに出す（列 0 品目, 1 単価, 2 数量, 3 小計金額, 4 消費税額）。cn は開いておく
    Public Sub 明細を表示(cn As SQLiteConnection, 受注ID As String, 受注明細set As DataSet, DataGridView1 As DataGridView)
        ' Lines of one order that share item and unit price merge into one grid row with summed
        ' quantity and amounts: 部品 at 1000 with quantities 2 and 1 becomes one row of 3.
        Dim dadp As New SQLiteDataAdapter("SELECT 品目, 単価, SUM(数量) AS 数量, SUM(小計金額) AS 小計金額, SUM(消費税額) AS 消費税額 FROM 受注明細 WHERE 受注ID = @orderId GROUP BY 品目, 単価 ORDER BY ID ASC", cn)
        dadp.SelectCommand.Parameters.AddWithValue("@orderId", 受注ID)
        ' Fill adds rows to any t_受注明細 table already in the DataSet, so a DataSet reused across
        ' calls collects rows from each call.
        dadp.Fill(受注明細set, "t_受注明細")
        DataGridView1.DataSource = 受注明細set.Tables("t_受注明細")

        DataGridView1.Columns(0).Width = 400
        DataGridView1.Columns(1).Width = 80
        DataGridView1.Columns(2).Width = 40
        DataGridView1.Columns(3).Width = 80
        DataGridView1.Columns(4).Width = 80
        For Each column As DataGridViewColumn In DataGridView1.Columns
            ' Rows stay in query order, which matters because 明細を入れる reads them by index to fill
            ' each printed page.
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        DataGridView1.ClearSelection()
    End Sub

    '合計は明細から計算し直して 小計・消費税・合計 に入れ、税込の合計を返す
    Public Function 合計を入れる(PrintControl1 As RprtCtrl.PrintControl, DataGridView1 As DataGridView) As Long
        ' Twelve rows of 100 and 10 give 小計 ¥1,200, 消費税 ¥120 and 合計 ¥1,320, and the function
        ' returns 1320.
        Dim total As Long = 0
        Dim tax As Long = 0
        For Each row As DataGridViewRow In DataGridView1.Rows
            total += 数値(row.Cells("小計金額").Value)
            tax += 数値(row.Cells("消費税額").Value)
        Next
        PrintControl1.SetText("小計", Format(total, "¥#,0"))
        PrintControl1.SetText("消費税", Format(tax, "¥#,0"))
        PrintControl1.SetText("合計", Format(total + tax, "¥#,0"))
        Return total + tax
    End Function

    'このページの明細（先頭の行から最大 行数 行）を Table1 の i 品目, p 単価, q 数量, a 金額, t 消費税 に入れる
    Public Sub 明細を入れる(PrintControl1 As RprtCtrl.PrintControl, DataGridView1 As DataGridView, 先頭 As Integer, 行数 As Integer)
        ' Cells are numbered from 1 on each page: with 12 rows, 先頭 10 and 行数 10, the loop runs
        ' min(2, 10) = 2 times and fills i1 and i2 from rows 10 and 11; a 先頭 at or past RowCount
        ' fills nothing.
        For i As Integer = 1 To Math.Min(DataGridView1.RowCount - 先頭, 行数)
            Dim r As Integer = 先頭 + i - 1
            PrintControl1.SetTableCellText("Table1", "i" & i, DataGridView1.Item(0, r).Value)
            PrintControl1.SetTableCellText("Table1", "p" & i, 金額(DataGridView1.Item(1, r).Value, "#,0.##"))
            PrintControl1.SetTableCellText("Table1", "q" & i, DataGridView1.Item(2, r).Value)
            PrintControl1.SetTableCellText("Table1", "a" & i, 金額(DataGridView1.Item(3, r).Value, "#,0"))
            PrintControl1.SetTableCellText("Table1", "t" & i, 金額(DataGridView1.Item(4, r).Value, "#,0"))
        Next
    End Sub

    '空欄 (DBNull) は 0
    Public Function 数値(v As Object) As Long
        If IsDBNull(v) Then Return 0
        ' CLng rounds a fractional value to a whole number, with halves going to the even
        ' neighbour, and it throws on text that is not numeric.
        Return CLng(v)
    End Function

    Private Function 金額(v As Object, 書式 As String) As String
        ' Unlike 数値, a DBNull here prints as a blank rather than as 0.
        If IsDBNull(v) Then Return ""
        Return Format(v, 書式)
    End Function
End Module

Imports System.Data.SQLite
Imports Microsoft.Win32.Registry
Imports RprtCtrl.G_ERM
Partial Public Class F_納品書作成
    Inherits System.Windows.Forms.Form

    '金額つき納品書 (RadioButton1)。1 ページ目に見出し・合計と 10 行、11～30 行目は 2 ページ目に 20 行
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' GetValue returns Object; assigning it straight to a String relies on VB's implicit
        ' conversion, which Option Strict Off allows.
        Dim cname As String = GetValue("HKEY_CURRENT_USER\Software\dsm", "cname", "自社名") '自社の会社名をレジストリから読み込む
        Dim cadd As String = GetValue("HKEY_CURRENT_USER\Software\dsm", "cadd", "自社住所") '自社の住所をレジストリから読み込む
        ' With 7 rows this is 1; with 11 or with 40 rows it is 2, and rows past 30 do not add a
        ' third page.
        Dim pagenum As Integer = If(DataGridView1.RowCount <= 10, 1, 2) '印刷するページ数
        ' 先頭 and 行数 are assigned in each branch before 明細を入れる receives them.
        Dim 先頭 As Integer 'このページの最初の行
        Dim 行数 As Integer 'このページに載る行数
        ' The Try covers template loading, field setting and drawing, so a failure at any step
        ' ends the job in the Catch.
        Try
            ' This handler and PrintDocument2_PrintPage share the ipagenum field; Button2 zeroes
            ' it before opening either preview.
            ipagenum += 1
            If ipagenum = 1 Then
                ' iv_pr.rpr is the first-page template of this note; PrintDocument2 uses iv_nm.rpr
                ' instead.
                PrintControl1.OpenFile("iv_pr.rpr")
                PrintControl1.SetText("納品書番号", TextBox2.Text)
                ' The issue date printed here is the picker's text, while Button2 writes Today to
                ' the database.
                PrintControl1.SetText("発行日", DateTimePicker2.Text)
                PrintControl1.SetTableCellText("Table4", "宛名", TextBox1.Text)
                ' ComboBox1 supplies the title printed after the recipient.
                PrintControl1.SetText("敬称", ComboBox1.Text)
                PrintControl1.SetText("Text1", cname)
                ' The address goes into a table cell, while the company name goes into the plain
                ' Text1 field.
                PrintControl1.SetTableCellText("Table5", "住所", cadd)
                ' Remarks come from TextBox3 and appear only on the first sheet; the second branch
                ' never sets them.
                PrintControl1.SetText("備考", TextBox3.Text)
                '合計は明細から計算し直す
                合計を入れる(PrintControl1, DataGridView1)
                先頭 = 0
                行数 = 10
            Else
                PrintControl1.OpenFile("iv_pr_2.rpr")
                ' The second sheet carries only its page label, number and items; the header
                ' fields belong to the first template.
                PrintControl1.SetText("納品書番号", TextBox2.Text & "-02")
                先頭 = 10
                行数 = 20
            End If
            ' Printed after either branch, so both sheets carry current/total, for example 1/2 and
            ' 2/2 for 15 rows.
            PrintControl1.SetText("page", ipagenum & "/" & pagenum) 'ページ数
            明細を入れる(PrintControl1, DataGridView1, 先頭, 行数)
            '31 行目からは載らない (2 ページまで)
            If ipagenum = 1 AndAlso DataGridView1.RowCount > 10 Then
                ' Set only on the first call, so the PrintDocument asks for exactly one more page.
                e.HasMorePages = True
            Else
                e.HasMorePages = False
                ' Reached on the last page of every job, whether it had one page or two.
                ipagenum = 0
            End If
            ' Drawn after HasMorePages is set, on the Graphics of this page.
            PrintControl1.PrintPage(e.Graphics)
        Catch ex As Exception
            ' ex.Message is shown as is, with no screen-specific wording.
            MessageBox.Show(ex.Message)
            ipagenum = 0 '次の印刷は 1 ページ目から（このページで終える）
            e.HasMorePages = False
        End Try
    End Sub

    ''' <summary>
    ''' Fills and draws one printed page each time the PrintDocument raises PrintPage. The first
    ''' call writes the header and up to ten items. A second call, when there are more than ten
    ''' rows, writes items 11 to 30 onto a second template.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        ' Registry.GetValue returns the third argument when the key exists but the value is
        ' missing. It returns Nothing when the key itself is absent. The value lives under
        ' HKEY_CURRENT_USER, so each Windows user has their own company name, and a user with no
        ' entry gets the fallback.
        Dim cname As String = GetValue("HKEY_CURRENT_USER\Software\dsm", "cname", "自社名") '自社の会社名をレジストリから読み込む
        ' The address uses the same key and the same fallback rules as the company name. It is
        ' printed into the Table5 cell rather than a plain text field.
        Dim cadd As String = GetValue("HKEY_CURRENT_USER\Software\dsm", "cadd", "自社住所") '自社の住所をレジストリから読み込む
        ' pagenum is used only for the total in the "n/total" page label. It is not the counter
        ' that selects the template.
        Dim pagenum As Integer '印刷するページ数
        ' Ten rows is the capacity of the first-page item table, i1..i10. Any count up to ten fits
        ' on one sheet; more take two (rows after the thirtieth are not printed).
        If DataGridView1.RowCount <= 10 Then
            ' A count of 0 also falls here, so pagenum is 1 even for an empty grid.
            pagenum = 1
        ElseIf DataGridView1.RowCount > 10 Then
            ' The two tests cover every count, so pagenum is always 1 or 2 when the label is
            ' printed.
            pagenum = 2
        End If
        ' Everything from the template load to drawing sits inside one Try, so any failure ends
        ' the job through the Catch below.
        Try
            ' ipagenum is a form field, not a local, so it survives between PrintPage calls of one
            ' print job. It is raised before the branch, so the first call of a job sees 1 and the
            ' second sees 2.
            ipagenum += 1
            ' With the resets after the last page and in the Catch, a job sees 1 and then, for
            ' more than ten rows, 2.
            If ipagenum = 1 Then
                ' The first page uses iv_nm.rpr, which carries the header fields: note number,
                ' date, recipient, title, sender and remarks. The file name is relative, so it is
                ' resolved against the current working directory.
                PrintControl2.OpenFile("iv_nm.rpr")
                ' The label reads "current/total". With 14 rows and pagenum 2, page one prints
                ' "1/2".
                PrintControl2.SetText("page", "1" & "/" & pagenum) 'ページ数
                ' The first page prints the note number exactly as typed; only page two adds a
                ' suffix.
                PrintControl2.SetText("納品書番号", TextBox2.Text)
                ' DateTimePicker.Text is the date as the control displays it, so the printed date
                ' follows the picker's current format.
                PrintControl2.SetText("発行日", DateTimePicker2.Text)
                ' The recipient goes into a table cell, while the title of address from ComboBox1
                ' is a separate text field. Both must be set for the full addressee line.
                PrintControl2.SetTableCellText("Table4", "宛名", TextBox1.Text)
                ' With nothing chosen in ComboBox1 the title field gets an empty string.
                PrintControl2.SetText("敬称", ComboBox1.Text)
                ' The company name read from the registry fills the Text1 field of the first-page
                ' template.
                PrintControl2.SetText("Text1", cname)
                ' The registry address is the only value written into Table5.
                PrintControl2.SetTableCellText("Table5", "住所", cadd)
                ' Remarks are printed only on the first page. The second-page branch never sets
                ' this field.
                PrintControl2.SetText("備考", TextBox3.Text)
                ' Each branch fills exactly as many cells as there are grid rows, from i1/q1
                ' upward. Cells past the row count are not written. A grid with 0 rows matches no
                ' branch, and the item table gets no values.
                If DataGridView1.RowCount() = 1 Then
                    ' Column 0 of the grid is the item name and column 2 is the quantity. Column 1
                    ' is never printed. Both cells of one item share the same row index, so i1 and
                    ' q1 always come from row 0.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 0).Value)
                    ' q1 prints the grid's quantity column, which the Load query fills with
                    ' SUM(数量) per item and unit price; two order lines of one item at the same
                    ' price, 2 and 3 units, print as one row with 5.
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 0).Value)
                ElseIf DataGridView1.RowCount() = 2 Then
                    ' Two rows: the names go into i1 and i2 and the quantities into q1 and q2.
                    ' Later branches follow this pattern up to ten.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 0).Value)
                    ' i2 takes row 1; the user cannot re-sort the grid because Load makes every
                    ' column NotSortable, so rows keep the query's order.
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 1).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 0).Value)
                    ' q2 takes the quantity from row 1, the same row as i2, so name and quantity
                    ' of one item stay on one printed line.
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 1).Value)
                ElseIf DataGridView1.RowCount() = 3 Then
                    ' With three rows, i1 to i3 take rows 0, 1 and 2, and the q cells use the same
                    ' indexes.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 0).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 1).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 2).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 0).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 1).Value)
                    ' q3 closes the three-row case with the quantity of row 2.
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 2).Value)
                ElseIf DataGridView1.RowCount() = 4 Then
                    ' Four rows: i4 and q4 take row 3, the last grid row.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 0).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 1).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 2).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 3).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 0).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 1).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 2).Value)
                    ' q4 is the last cell written for four rows; q5 to q10 are left alone.
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 3).Value)
                ElseIf DataGridView1.RowCount() = 5 Then
                    ' Five rows fill half the first-page table; i6 to i10 stay unwritten.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 0).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 1).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 2).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 3).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 4).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 0).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 1).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 2).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 3).Value)
                    ' q5 takes row 4, the fifth and last item.
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 4).Value)
                ElseIf DataGridView1.RowCount() = 6 Then
                    ' Six rows: the last item is row 5, in cells i6 and q6.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 0).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 1).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 2).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 3).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 4).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 5).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 0).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 1).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 2).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 3).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 4).Value)
                    ' q6 pairs with i6 on row 5.
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 5).Value)
                ElseIf DataGridView1.RowCount() = 7 Then
                    ' Seven rows end at i7/q7 with row 6.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 0).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 1).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 2).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 3).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 4).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 5).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 6).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 0).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 1).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 2).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 3).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 4).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 5).Value)
                    ' q7 takes row 6, the seventh item.
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 6).Value)
                ElseIf DataGridView1.RowCount() = 8 Then
                    ' Eight rows: i8 and q8 take row 7.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 0).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 1).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 2).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 3).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 4).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 5).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 6).Value)
                    PrintControl2.SetTableCellText("Table1", "i8", DataGridView1.Item(0, 7).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 0).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 1).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 2).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 3).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 4).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 5).Value)
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 6).Value)
                    ' q8 closes the eight-row case with row 7.
                    PrintControl2.SetTableCellText("Table1", "q8", DataGridView1.Item(2, 7).Value)
                ElseIf DataGridView1.RowCount() = 9 Then
                    ' Nine rows leave only i10/q10 unwritten.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 0).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 1).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 2).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 3).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 4).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 5).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 6).Value)
                    PrintControl2.SetTableCellText("Table1", "i8", DataGridView1.Item(0, 7).Value)
                    PrintControl2.SetTableCellText("Table1", "i9", DataGridView1.Item(0, 8).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 0).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 1).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 2).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 3).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 4).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 5).Value)
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 6).Value)
                    PrintControl2.SetTableCellText("Table1", "q8", DataGridView1.Item(2, 7).Value)
                    ' q9 takes row 8, the last of nine rows.
                    PrintControl2.SetTableCellText("Table1", "q9", DataGridView1.Item(2, 8).Value)
                ElseIf DataGridView1.RowCount() >= 10 Then
                    ' The test is >= 10, so every count from 10 upward takes this branch and fills
                    ' all ten first-page cells; with 25 rows, rows 0 to 9 print here and rows 10
                    ' to 24 wait for page two.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 0).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 1).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 2).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 3).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 4).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 5).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 6).Value)
                    PrintControl2.SetTableCellText("Table1", "i8", DataGridView1.Item(0, 7).Value)
                    PrintControl2.SetTableCellText("Table1", "i9", DataGridView1.Item(0, 8).Value)
                    ' i10 is the last item cell on the first template, holding grid row 9.
                    PrintControl2.SetTableCellText("Table1", "i10", DataGridView1.Item(0, 9).Value)
                    ' The quantity cells q1 to q10 use the same rows 0 to 9 as the names.
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 0).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 1).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 2).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 3).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 4).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 5).Value)
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 6).Value)
                    PrintControl2.SetTableCellText("Table1", "q8", DataGridView1.Item(2, 7).Value)
                    PrintControl2.SetTableCellText("Table1", "q9", DataGridView1.Item(2, 8).Value)
                    ' q10 holds the quantity of row 9, the tenth item.
                    PrintControl2.SetTableCellText("Table1", "q10", DataGridView1.Item(2, 9).Value)
                End If
                ' Rows from index 10 onward have no cell on the first template, so any count above
                ' ten asks the PrintDocument for one more PrintPage call. That call takes the
                ' ipagenum = 2 branch.
                If DataGridView1.RowCount > 10 Then
                    ' For 11 rows this asks for a second page that will hold a single item.
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                    ' Resetting to 0 here lets the next print job start again with the first-page
                    ' branch. Without it, a second print from the same screen would see a count of
                    ' 2 or more.
                    ipagenum = 0
                End If
            ElseIf ipagenum = 2 Then
                ' The second page loads its own template and sets only the page label, note number
                ' and items. Recipient, sender, date and remarks appear on the first page only.
                PrintControl2.OpenFile("iv_nm_2.rpr")
                ' The total comes from pagenum, which this call recomputed from the current row
                ' count. With 14 rows the label reads "2/2".
                PrintControl2.SetText("page", "2" & "/" & pagenum) 'ページ数
                ' Page 2 prints the same note number with "-02" appended. For example, A100
                ' becomes A100-02, which ties the second sheet to the first.
                PrintControl2.SetText("納品書番号", TextBox2.Text & "-02")
                ' The second template numbers its cells from 1 again, so cell iN/qN takes grid row
                ' N + 9. For example, with 13 rows, i1..i3 hold rows 10, 11 and 12. The branch is
                ' picked by the total row count, so exactly RowCount - 10 cells are filled.
                If DataGridView1.RowCount() = 11 Then '行数11
                    ' Row 10 is the eleventh item, the first one that did not fit on page one.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    ' The quantity of that item, row 10, goes to q1 on the second template.
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                ElseIf DataGridView1.RowCount() = 12 Then '行数12
                    ' Twelve rows: page two holds rows 10 and 11 in i1 and i2.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    ' q2 takes row 11, the last of twelve rows.
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                ElseIf DataGridView1.RowCount() = 13 Then
                    ' Thirteen rows put rows 10 to 12 in cells 1 to 3.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    ' q3 takes row 12, the thirteenth item.
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                ElseIf DataGridView1.RowCount() = 14 Then
                    ' Fourteen rows: i4/q4 take row 13, the last grid row.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    ' q4 pairs with i4 on row 13.
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                ElseIf DataGridView1.RowCount() = 15 Then
                    ' Fifteen rows fill five cells, ending with row 14 in i5/q5.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                    ' q5 takes row 14, the fifteenth item.
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 14).Value)
                ElseIf DataGridView1.RowCount() = 16 Then
                    ' Sixteen rows: six cells, with i6/q6 taking row 15.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 14).Value)
                    ' q6 takes row 15, the last of sixteen rows.
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 15).Value)
                ElseIf DataGridView1.RowCount() = 17 Then
                    ' Seventeen rows: seven cells, with i7/q7 taking row 16.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 15).Value)
                    ' q7 takes row 16, the seventeenth item.
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 16).Value)
                ElseIf DataGridView1.RowCount() = 18 Then
                    ' Eighteen rows end at i8/q8 with row 17.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "i8", DataGridView1.Item(0, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 16).Value)
                    ' q8 takes row 17, the last of eighteen rows.
                    PrintControl2.SetTableCellText("Table1", "q8", DataGridView1.Item(2, 17).Value)
                ElseIf DataGridView1.RowCount() = 19 Then
                    ' Nineteen rows end at i9/q9 with row 18.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "i8", DataGridView1.Item(0, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "i9", DataGridView1.Item(0, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "q8", DataGridView1.Item(2, 17).Value)
                    ' q9 takes row 18, the nineteenth item.
                    PrintControl2.SetTableCellText("Table1", "q9", DataGridView1.Item(2, 18).Value)
                ElseIf DataGridView1.RowCount() = 20 Then
                    ' Twenty rows put exactly ten items on page two, rows 10 to 19.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "i8", DataGridView1.Item(0, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "i9", DataGridView1.Item(0, 18).Value)
                    ' i10 on page two holds row 19, where page one's i10 held row 9.
                    PrintControl2.SetTableCellText("Table1", "i10", DataGridView1.Item(0, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "q8", DataGridView1.Item(2, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "q9", DataGridView1.Item(2, 18).Value)
                    ' q10 takes row 19, the twentieth item.
                    PrintControl2.SetTableCellText("Table1", "q10", DataGridView1.Item(2, 19).Value)
                ElseIf DataGridView1.RowCount() = 21 Then
                    ' The second template's table goes past ten cells, up to i20/q20. From 21 rows
                    ' on, cells i11 and above are used.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "i8", DataGridView1.Item(0, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "i9", DataGridView1.Item(0, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "i10", DataGridView1.Item(0, 19).Value)
                    ' i11 takes row 20, the twenty-first item.
                    PrintControl2.SetTableCellText("Table1", "i11", DataGridView1.Item(0, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "q8", DataGridView1.Item(2, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "q9", DataGridView1.Item(2, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "q10", DataGridView1.Item(2, 19).Value)
                    ' q11 takes row 20, the last of twenty-one rows.
                    PrintControl2.SetTableCellText("Table1", "q11", DataGridView1.Item(2, 20).Value)
                ElseIf DataGridView1.RowCount() = 22 Then
                    ' Twenty-two rows fill cells 1 to 12, ending at row 21.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "i8", DataGridView1.Item(0, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "i9", DataGridView1.Item(0, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "i10", DataGridView1.Item(0, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "i11", DataGridView1.Item(0, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "i12", DataGridView1.Item(0, 21).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "q8", DataGridView1.Item(2, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "q9", DataGridView1.Item(2, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "q10", DataGridView1.Item(2, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "q11", DataGridView1.Item(2, 20).Value)
                    ' q12 takes row 21, the twenty-second item.
                    PrintControl2.SetTableCellText("Table1", "q12", DataGridView1.Item(2, 21).Value)
                ElseIf DataGridView1.RowCount() = 23 Then
                    ' Twenty-three rows: thirteen cells, with i13/q13 taking row 22.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "i8", DataGridView1.Item(0, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "i9", DataGridView1.Item(0, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "i10", DataGridView1.Item(0, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "i11", DataGridView1.Item(0, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "i12", DataGridView1.Item(0, 21).Value)
                    PrintControl2.SetTableCellText("Table1", "i13", DataGridView1.Item(0, 22).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "q8", DataGridView1.Item(2, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "q9", DataGridView1.Item(2, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "q10", DataGridView1.Item(2, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "q11", DataGridView1.Item(2, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "q12", DataGridView1.Item(2, 21).Value)
                    ' q13 takes row 22, the last of twenty-three rows.
                    PrintControl2.SetTableCellText("Table1", "q13", DataGridView1.Item(2, 22).Value)
                ElseIf DataGridView1.RowCount() = 24 Then
                    ' Twenty-four rows: fourteen cells ending with row 23.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "i8", DataGridView1.Item(0, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "i9", DataGridView1.Item(0, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "i10", DataGridView1.Item(0, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "i11", DataGridView1.Item(0, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "i12", DataGridView1.Item(0, 21).Value)
                    PrintControl2.SetTableCellText("Table1", "i13", DataGridView1.Item(0, 22).Value)
                    PrintControl2.SetTableCellText("Table1", "i14", DataGridView1.Item(0, 23).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "q8", DataGridView1.Item(2, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "q9", DataGridView1.Item(2, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "q10", DataGridView1.Item(2, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "q11", DataGridView1.Item(2, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "q12", DataGridView1.Item(2, 21).Value)
                    PrintControl2.SetTableCellText("Table1", "q13", DataGridView1.Item(2, 22).Value)
                    ' q14 takes row 23, the twenty-fourth item.
                    PrintControl2.SetTableCellText("Table1", "q14", DataGridView1.Item(2, 23).Value)
                ElseIf DataGridView1.RowCount() = 25 Then
                    ' Twenty-five rows: fifteen cells ending with row 24.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "i8", DataGridView1.Item(0, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "i9", DataGridView1.Item(0, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "i10", DataGridView1.Item(0, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "i11", DataGridView1.Item(0, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "i12", DataGridView1.Item(0, 21).Value)
                    PrintControl2.SetTableCellText("Table1", "i13", DataGridView1.Item(0, 22).Value)
                    PrintControl2.SetTableCellText("Table1", "i14", DataGridView1.Item(0, 23).Value)
                    PrintControl2.SetTableCellText("Table1", "i15", DataGridView1.Item(0, 24).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "q8", DataGridView1.Item(2, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "q9", DataGridView1.Item(2, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "q10", DataGridView1.Item(2, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "q11", DataGridView1.Item(2, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "q12", DataGridView1.Item(2, 21).Value)
                    PrintControl2.SetTableCellText("Table1", "q13", DataGridView1.Item(2, 22).Value)
                    PrintControl2.SetTableCellText("Table1", "q14", DataGridView1.Item(2, 23).Value)
                    ' q15 takes row 24, the last of twenty-five rows.
                    PrintControl2.SetTableCellText("Table1", "q15", DataGridView1.Item(2, 24).Value)
                ElseIf DataGridView1.RowCount() = 26 Then
                    ' Twenty-six rows: sixteen cells ending with row 25.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "i8", DataGridView1.Item(0, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "i9", DataGridView1.Item(0, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "i10", DataGridView1.Item(0, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "i11", DataGridView1.Item(0, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "i12", DataGridView1.Item(0, 21).Value)
                    PrintControl2.SetTableCellText("Table1", "i13", DataGridView1.Item(0, 22).Value)
                    PrintControl2.SetTableCellText("Table1", "i14", DataGridView1.Item(0, 23).Value)
                    PrintControl2.SetTableCellText("Table1", "i15", DataGridView1.Item(0, 24).Value)
                    PrintControl2.SetTableCellText("Table1", "i16", DataGridView1.Item(0, 25).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "q8", DataGridView1.Item(2, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "q9", DataGridView1.Item(2, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "q10", DataGridView1.Item(2, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "q11", DataGridView1.Item(2, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "q12", DataGridView1.Item(2, 21).Value)
                    PrintControl2.SetTableCellText("Table1", "q13", DataGridView1.Item(2, 22).Value)
                    PrintControl2.SetTableCellText("Table1", "q14", DataGridView1.Item(2, 23).Value)
                    PrintControl2.SetTableCellText("Table1", "q15", DataGridView1.Item(2, 24).Value)
                    ' q16 takes row 25, the twenty-sixth item.
                    PrintControl2.SetTableCellText("Table1", "q16", DataGridView1.Item(2, 25).Value)
                ElseIf DataGridView1.RowCount() = 27 Then
                    ' Twenty-seven rows: seventeen cells ending with row 26.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "i8", DataGridView1.Item(0, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "i9", DataGridView1.Item(0, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "i10", DataGridView1.Item(0, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "i11", DataGridView1.Item(0, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "i12", DataGridView1.Item(0, 21).Value)
                    PrintControl2.SetTableCellText("Table1", "i13", DataGridView1.Item(0, 22).Value)
                    PrintControl2.SetTableCellText("Table1", "i14", DataGridView1.Item(0, 23).Value)
                    PrintControl2.SetTableCellText("Table1", "i15", DataGridView1.Item(0, 24).Value)
                    PrintControl2.SetTableCellText("Table1", "i16", DataGridView1.Item(0, 25).Value)
                    PrintControl2.SetTableCellText("Table1", "i17", DataGridView1.Item(0, 26).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "q8", DataGridView1.Item(2, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "q9", DataGridView1.Item(2, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "q10", DataGridView1.Item(2, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "q11", DataGridView1.Item(2, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "q12", DataGridView1.Item(2, 21).Value)
                    PrintControl2.SetTableCellText("Table1", "q13", DataGridView1.Item(2, 22).Value)
                    PrintControl2.SetTableCellText("Table1", "q14", DataGridView1.Item(2, 23).Value)
                    PrintControl2.SetTableCellText("Table1", "q15", DataGridView1.Item(2, 24).Value)
                    PrintControl2.SetTableCellText("Table1", "q16", DataGridView1.Item(2, 25).Value)
                    ' q17 takes row 26, the last of twenty-seven rows.
                    PrintControl2.SetTableCellText("Table1", "q17", DataGridView1.Item(2, 26).Value)
                ElseIf DataGridView1.RowCount() = 28 Then
                    ' Twenty-eight rows: eighteen cells ending with row 27.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "i8", DataGridView1.Item(0, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "i9", DataGridView1.Item(0, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "i10", DataGridView1.Item(0, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "i11", DataGridView1.Item(0, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "i12", DataGridView1.Item(0, 21).Value)
                    PrintControl2.SetTableCellText("Table1", "i13", DataGridView1.Item(0, 22).Value)
                    PrintControl2.SetTableCellText("Table1", "i14", DataGridView1.Item(0, 23).Value)
                    PrintControl2.SetTableCellText("Table1", "i15", DataGridView1.Item(0, 24).Value)
                    PrintControl2.SetTableCellText("Table1", "i16", DataGridView1.Item(0, 25).Value)
                    PrintControl2.SetTableCellText("Table1", "i17", DataGridView1.Item(0, 26).Value)
                    PrintControl2.SetTableCellText("Table1", "i18", DataGridView1.Item(0, 27).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "q8", DataGridView1.Item(2, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "q9", DataGridView1.Item(2, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "q10", DataGridView1.Item(2, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "q11", DataGridView1.Item(2, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "q12", DataGridView1.Item(2, 21).Value)
                    PrintControl2.SetTableCellText("Table1", "q13", DataGridView1.Item(2, 22).Value)
                    PrintControl2.SetTableCellText("Table1", "q14", DataGridView1.Item(2, 23).Value)
                    PrintControl2.SetTableCellText("Table1", "q15", DataGridView1.Item(2, 24).Value)
                    PrintControl2.SetTableCellText("Table1", "q16", DataGridView1.Item(2, 25).Value)
                    PrintControl2.SetTableCellText("Table1", "q17", DataGridView1.Item(2, 26).Value)
                    ' q18 takes row 27, the twenty-eighth item.
                    PrintControl2.SetTableCellText("Table1", "q18", DataGridView1.Item(2, 27).Value)
                ElseIf DataGridView1.RowCount() = 29 Then
                    ' Twenty-nine rows: nineteen cells, leaving only i20/q20 unwritten.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "i8", DataGridView1.Item(0, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "i9", DataGridView1.Item(0, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "i10", DataGridView1.Item(0, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "i11", DataGridView1.Item(0, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "i12", DataGridView1.Item(0, 21).Value)
                    PrintControl2.SetTableCellText("Table1", "i13", DataGridView1.Item(0, 22).Value)
                    PrintControl2.SetTableCellText("Table1", "i14", DataGridView1.Item(0, 23).Value)
                    PrintControl2.SetTableCellText("Table1", "i15", DataGridView1.Item(0, 24).Value)
                    PrintControl2.SetTableCellText("Table1", "i16", DataGridView1.Item(0, 25).Value)
                    PrintControl2.SetTableCellText("Table1", "i17", DataGridView1.Item(0, 26).Value)
                    PrintControl2.SetTableCellText("Table1", "i18", DataGridView1.Item(0, 27).Value)
                    PrintControl2.SetTableCellText("Table1", "i19", DataGridView1.Item(0, 28).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "q8", DataGridView1.Item(2, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "q9", DataGridView1.Item(2, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "q10", DataGridView1.Item(2, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "q11", DataGridView1.Item(2, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "q12", DataGridView1.Item(2, 21).Value)
                    PrintControl2.SetTableCellText("Table1", "q13", DataGridView1.Item(2, 22).Value)
                    PrintControl2.SetTableCellText("Table1", "q14", DataGridView1.Item(2, 23).Value)
                    PrintControl2.SetTableCellText("Table1", "q15", DataGridView1.Item(2, 24).Value)
                    PrintControl2.SetTableCellText("Table1", "q16", DataGridView1.Item(2, 25).Value)
                    PrintControl2.SetTableCellText("Table1", "q17", DataGridView1.Item(2, 26).Value)
                    PrintControl2.SetTableCellText("Table1", "q18", DataGridView1.Item(2, 27).Value)
                    ' q19 takes row 28, the last of twenty-nine rows.
                    PrintControl2.SetTableCellText("Table1", "q19", DataGridView1.Item(2, 28).Value)
                ElseIf DataGridView1.RowCount() >= 30 Then
                    ' Thirty rows or more fill i1..i20 from rows 10 to 29; there is no template for a
                    ' third page.
                    PrintControl2.SetTableCellText("Table1", "i1", DataGridView1.Item(0, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "i2", DataGridView1.Item(0, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "i3", DataGridView1.Item(0, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "i4", DataGridView1.Item(0, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "i5", DataGridView1.Item(0, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "i6", DataGridView1.Item(0, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "i7", DataGridView1.Item(0, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "i8", DataGridView1.Item(0, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "i9", DataGridView1.Item(0, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "i10", DataGridView1.Item(0, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "i11", DataGridView1.Item(0, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "i12", DataGridView1.Item(0, 21).Value)
                    PrintControl2.SetTableCellText("Table1", "i13", DataGridView1.Item(0, 22).Value)
                    PrintControl2.SetTableCellText("Table1", "i14", DataGridView1.Item(0, 23).Value)
                    PrintControl2.SetTableCellText("Table1", "i15", DataGridView1.Item(0, 24).Value)
                    PrintControl2.SetTableCellText("Table1", "i16", DataGridView1.Item(0, 25).Value)
                    PrintControl2.SetTableCellText("Table1", "i17", DataGridView1.Item(0, 26).Value)
                    PrintControl2.SetTableCellText("Table1", "i18", DataGridView1.Item(0, 27).Value)
                    PrintControl2.SetTableCellText("Table1", "i19", DataGridView1.Item(0, 28).Value)
                    ' i20 and q20 are written only by this branch.
                    PrintControl2.SetTableCellText("Table1", "i20", DataGridView1.Item(0, 29).Value)
                    PrintControl2.SetTableCellText("Table1", "q1", DataGridView1.Item(2, 10).Value)
                    PrintControl2.SetTableCellText("Table1", "q2", DataGridView1.Item(2, 11).Value)
                    PrintControl2.SetTableCellText("Table1", "q3", DataGridView1.Item(2, 12).Value)
                    PrintControl2.SetTableCellText("Table1", "q4", DataGridView1.Item(2, 13).Value)
                    PrintControl2.SetTableCellText("Table1", "q5", DataGridView1.Item(2, 14).Value)
                    PrintControl2.SetTableCellText("Table1", "q6", DataGridView1.Item(2, 15).Value)
                    PrintControl2.SetTableCellText("Table1", "q7", DataGridView1.Item(2, 16).Value)
                    PrintControl2.SetTableCellText("Table1", "q8", DataGridView1.Item(2, 17).Value)
                    PrintControl2.SetTableCellText("Table1", "q9", DataGridView1.Item(2, 18).Value)
                    PrintControl2.SetTableCellText("Table1", "q10", DataGridView1.Item(2, 19).Value)
                    PrintControl2.SetTableCellText("Table1", "q11", DataGridView1.Item(2, 20).Value)
                    PrintControl2.SetTableCellText("Table1", "q12", DataGridView1.Item(2, 21).Value)
                    PrintControl2.SetTableCellText("Table1", "q13", DataGridView1.Item(2, 22).Value)
                    PrintControl2.SetTableCellText("Table1", "q14", DataGridView1.Item(2, 23).Value)
                    PrintControl2.SetTableCellText("Table1", "q15", DataGridView1.Item(2, 24).Value)
                    PrintControl2.SetTableCellText("Table1", "q16", DataGridView1.Item(2, 25).Value)
                    PrintControl2.SetTableCellText("Table1", "q17", DataGridView1.Item(2, 26).Value)
                    PrintControl2.SetTableCellText("Table1", "q18", DataGridView1.Item(2, 27).Value)
                    PrintControl2.SetTableCellText("Table1", "q19", DataGridView1.Item(2, 28).Value)
                    ' q20, like i20, is set only when the grid has 30 rows or more.
                    PrintControl2.SetTableCellText("Table1", "q20", DataGridView1.Item(2, 29).Value)
                End If
                ' Thirty rows fill the ten first-page cells and the twenty second-page cells, and
                ' the second page is the last.
                e.HasMorePages = False
                ' Resetting the counter after the second page lets the next print job open the
                ' first-page template again instead of continuing from page 2.
                ipagenum = 0
            End If
            ' This draws the template onto the Graphics of the page being printed. It runs after
            ' every field for this page is set, so the drawn sheet carries those values.
            PrintControl2.PrintPage(e.Graphics)
        Catch ex As Exception
            ' ex.Message is shown as is, with no screen-specific wording.
            MessageBox.Show(ex.Message)
            ipagenum = 0 '次の印刷は 1 ページ目から（このページで終える）
            ' False here ends the job after this page even when more rows remain.
            e.HasMorePages = False
        End Try
    End Sub

End Class

' Lists rows of the SQLite table 取引先 in a grid, filters them by name, exports the shown rows to
' CSV, deletes one record and opens separate add and edit forms. All reads go through one
' connection, cn, which each handler opens and closes itself, and through the DataSet table t_取引先,
' which BindingSource1 feeds to the grid. The hidden Label2 is bound to the current row's ID, and
' the delete and edit handlers read their target from it. While a child form is open this form is
' disabled, and f_closed re-enables it and reloads the table.
Imports System.Data.SQLite
Imports System.IO
Imports System.Text

Public Class M_取引先
    Dim cn As New SQLiteConnection("Data Source = data.db")
    Dim dadp As SQLiteDataAdapter
    Dim 取引先set As New DataSet("t_取引先")
    Dim cmd As SQLiteCommand

    ''' <summary>
    ''' Label2 is hidden but stays bound to the ID column, so its text follows the grid's current
    ''' row.
    ''' </summary>
    Private Sub M_取引先_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label2.Hide()

        DataGridView1.RowTemplate.Height = 30

        cn.Open()
        dadp = New SQLiteDataAdapter("SELECT * FROM 取引先", cn)
        dadp.Fill(取引先set, "t_取引先")
        BindingSource1.DataSource = 取引先set.Tables("t_取引先")
        DataGridView1.DataSource = BindingSource1
        cn.Close()
        Label2.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))
    End Sub

    Private Sub 新規登録ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 新規登録ToolStripMenuItem.Click
        Dim form2 As M_取引先_新規登録 = New M_取引先_新規登録()
        AddHandler form2.FormClosed, New FormClosedEventHandler(AddressOf f_closed)
        ' Disabling this form blocks it until the child form closes, and f_closed is the only
        ' place that turns it back on.
        Enabled = False
        form2.Show()
    End Sub

    Private Sub f_closed(sender As Object, e As FormClosedEventArgs)
        Enabled = True

        ' The loop's upper bound is read once, so index 0 is removed that many times, each time
        ' hitting the new first row.
        If DataGridView1.Rows.Count > 0 Then
            For I As Integer = 0 To DataGridView1.Rows.Count - 1 Step +1
                DataGridView1.Rows.RemoveAt(0)
            Next
        End If

        取引先set.Clear()
        ' The DataSet was emptied just above, so Fill loads the table fresh rather than adding to
        ' rows already held. Rebinding then repeats the Load steps.
        cn.Open()
        dadp = New SQLiteDataAdapter("SELECT * FROM 取引先", cn)
        dadp.Fill(取引先set, "t_取引先")
        BindingSource1.DataSource = 取引先set.Tables("t_取引先")
        DataGridView1.DataSource = BindingSource1
        cn.Close()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' The filter applies to the table's DefaultView, which the grid shows through
        ' BindingSource1. An empty box gives '%%', which matches any name.
        Dim dv As DataView = CType(BindingSource1.DataSource, DataTable).DefaultView
        dv.RowFilter = ""
        ' 検索語 wraps * % [ ] in brackets so LIKE matches them literally, and doubles the quote
        ' because the pattern sits inside quotes. For example, a'b% becomes a''b[%].
        dv.RowFilter = String.Format("取引先名 Like'%{0}%'", 検索語(TextBox1.Text))
    End Sub

    Private Sub CSV出力ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CSV出力ToolStripMenuItem.Click
        If DataGridView1.RowCount = 0 Then
            MessageBox.Show("出力する情報がありません。", "CSVエクスポート", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        If MessageBox.Show("表示中の情報をCSV形式で出力します。", "CSV 出力", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
            Try
                ' False overwrites any earlier export rather than appending, and the file is
                ' written in Shift_JIS.
                Using sw As New StreamWriter(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\【M_取引先】.csv", False,
                                Encoding.GetEncoding("shift_jis"))

                    Dim cnt As Integer = DataGridView1.Rows.Count

                    ' The grid's blank new-entry row counts in Rows.Count, so it is left out of
                    ' the export.
                    If DataGridView1.AllowUserToAddRows Then
                        cnt = cnt - 1
                    End If

                    sw.WriteLine("id,取引先,電話番号,郵便番号,住所,取引先メモ")


                    For r As Integer = 0 To cnt - 1

                        Dim csvLine As List(Of String) = New System.Collections.Generic.List(Of String)()
                        Dim oneRow As String()
                        Dim rowString As String

                        For c As Integer = 0 To DataGridView1.Columns.Count - 1
                            ' Each cell is passed through CSV項目, then the row's values are joined
                            ' with commas.
                            csvLine.Add(CSV項目(DataGridView1(c, r).Value))
                        Next

                        oneRow = csvLine.ToArray()

                        rowString = String.Join(",", oneRow)

                        sw.WriteLine(rowString)
                    Next

                End Using
                MessageBox.Show("デスクトップに出力が完了しました。" & vbNewLine & vbNewLine &
                                "ファイルネーム：【M_取引先】.csv", "CSV 出力", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("CSVファイルの出力に失敗しました。", "CSV 出力", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    Private Sub 削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 削除ToolStripMenuItem.Click
        ' A Label2 text of "ID" is treated as no row being selected.
        If Label2.Text = "ID" OrElse DataGridView1.RowCount = 0 Then
            MessageBox.Show("削除する情報が選択されていません。", "取引先情報削除", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If MessageBox.Show("取引先情報を削除します。", "取引先情報削除", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
            cn.Open()

            Try
                Dim sql As String
                ' The database delete covers only the ID in Label2, the current row. The loop
                ' below removes the selected grid rows from the bound table in memory.
                sql = " DELETE FROM 取引先 WHERE ID = @ID"
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@ID", Label2.Text)
                cmd.ExecuteNonQuery()
                cn.Close()
                Dim dg As System.Windows.Forms.DataGridViewRow
                For Each dg In DataGridView1.SelectedRows
                    If Not dg.IsNewRow Then
                        'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                        BindingSource1.RemoveAt(dg.Index)
                    End If
                Next
                '選んだ行にデータ側を合わせる（Mono では消した後の位置が一行ずれる）
                If DataGridView1.CurrentRow IsNot Nothing Then BindingSource1.Position = DataGridView1.CurrentRow.Index
                MessageBox.Show("取引先情報を削除しました。", "取引先情報削除", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                ' The connection is closed on both paths, so the next handler's Open call finds it
                ' closed.
                cn.Close()
                MessageBox.Show("取引先情報を消去できませんでした。", "エラーコード：M_取引先_削除TSMI-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub 編集ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 編集ToolStripMenuItem.Click
        If Label2.Text = "ID" OrElse DataGridView1.RowCount = 0 Then
            MessageBox.Show("編集する情報が選択されていません。", "取引先情報削除", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The edit form's text boxes share BindingSource1, so they show the current row's fields.
        ' After it closes, f_closed reloads them from the database.
        Dim form3 As M_取引先_編集 = New M_取引先_編集()
        AddHandler form3.FormClosed, New FormClosedEventHandler(AddressOf f_closed)
        form3.Label6.Text = Label2.Text
        form3.TextBox1.DataBindings.Add(New Binding("Text", BindingSource1, "取引先名"))
        form3.TextBox3.DataBindings.Add(New Binding("Text", BindingSource1, "電話番号"))
        form3.TextBox4.DataBindings.Add(New Binding("Text", BindingSource1, "郵便番号"))
        form3.TextBox5.DataBindings.Add(New Binding("Text", BindingSource1, "住所"))
        form3.TextBox7.DataBindings.Add(New Binding("Text", BindingSource1, "取引先メモ"))
        Enabled = False
        form3.Show()
    End Sub

End Class
